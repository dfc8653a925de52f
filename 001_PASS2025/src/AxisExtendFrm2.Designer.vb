<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AxisExtendFrm2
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
        Me.BlueBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.InnerPanel = New GALVITRO2.PanelNC()
        Me.FramePanel = New GALVITRO2.PanelNC()
        Me.MainPanel = New GALVITRO2.PanelNC()
        Me.CaptionTitle = New GALVITRO2.LabelNC()
        Me.CaptionOne = New GALVITRO2.LabelNC()
        Me.CaptionTwo = New GALVITRO2.LabelNC()
        Me.CaptionThree = New GALVITRO2.LabelNC()
        Me.CaptionFour = New GALVITRO2.LabelNC()
        Me.CaptionFive = New GALVITRO2.LabelNC()
        Me.CaptionSix = New GALVITRO2.LabelNC()
        Me.CaptionSeven = New GALVITRO2.LabelNC()
        Me.CaptionEight = New GALVITRO2.LabelNC()
        Me.ExtendCheckThree = New GALVITRO2.CheckBoxNC()
        Me.ExtendCheckFour = New GALVITRO2.CheckBoxNC()
        Me.ExtendCheckOne = New GALVITRO2.CheckBoxNC()
        Me.ExtendCheckTwo = New GALVITRO2.CheckBoxNC()
        Me.ExtendSpinFour = New GALVITRO2.SpinBoxNC()
        Me.ExtendSpinThree = New GALVITRO2.SpinBoxNC()
        Me.ExtendSpinTwo = New GALVITRO2.SpinBoxNC()
        Me.ExtendSpinOne = New GALVITRO2.SpinBoxNC()
        Me.LineContainer = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.ChartLine106 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine107 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine108 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine73 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine74 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine75 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine76 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine77 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine78 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine79 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine80 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine81 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine82 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine83 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine84 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine85 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine86 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine87 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine88 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine89 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine90 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine91 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine92 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine93 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine94 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine95 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine96 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine97 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine98 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine99 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine100 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine101 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine102 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine103 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine104 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine105 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine66 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine67 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine68 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine69 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine70 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine71 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine72 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine60 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine61 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine62 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine63 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine64 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine65 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine53 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine54 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine55 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine56 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine57 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine58 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine59 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine50 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine51 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine52 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine44 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine45 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine46 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine47 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine48 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine49 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine41 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine42 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine43 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine38 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine39 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine40 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine31 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine32 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine33 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine34 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine35 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine36 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine37 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine29 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine30 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine23 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine24 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine25 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine26 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine27 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine28 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine17 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine18 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine19 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine20 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine21 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine22 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine14 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine15 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine16 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine13 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine12 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine10 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine11 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine08 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine09 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine03 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine04 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine05 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine06 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine07 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine01 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ChartLine02 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.PlaceholderLabel = New GALVITRO2.LabelNC()
        Me.ButtonPanel = New GALVITRO2.PanelNC()
        Me.ApplyButton = New GALVITRO2.ButtonNC()
        Me.CloseButton = New GALVITRO2.ButtonNC()
        Me.FormBackPanel.SuspendLayout()
        Me.BlueBorderPanel.SuspendLayout()
        Me.InnerPanel.SuspendLayout()
        Me.FramePanel.SuspendLayout()
        Me.MainPanel.SuspendLayout()
        CType(Me.ExtendSpinFour, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ExtendSpinThree, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ExtendSpinTwo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ExtendSpinOne, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ButtonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormBackPanel
        '
        Me.FormBackPanel.Controls.Add(Me.BlueBorderPanel)
        Me.FormBackPanel.Controls.Add(Me.ButtonPanel)
        Me.FormBackPanel.Location = New System.Drawing.Point(0, 0)
        Me.FormBackPanel.Name = "FormBackPanel"
        Me.FormBackPanel.Padding = New System.Windows.Forms.Padding(5, 5, 5, 0)
        Me.FormBackPanel.Size = New System.Drawing.Size(1515, 1516)
        Me.FormBackPanel.TabIndex = 1517
        '
        'BlueBorderPanel
        '
        Me.BlueBorderPanel.Controls.Add(Me.InnerPanel)
        Me.BlueBorderPanel.Location = New System.Drawing.Point(5, 5)
        Me.BlueBorderPanel.Name = "BlueBorderPanel"
        Me.BlueBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BlueBorderPanel.Size = New System.Drawing.Size(1518, 1519)
        Me.BlueBorderPanel.TabIndex = 2
        '
        'InnerPanel
        '
        Me.InnerPanel.BackColor = System.Drawing.Color.White
        Me.InnerPanel.Controls.Add(Me.FramePanel)
        Me.InnerPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InnerPanel.Location = New System.Drawing.Point(1, 1)
        Me.InnerPanel.Name = "InnerPanel"
        Me.InnerPanel.Size = New System.Drawing.Size(1520, 1521)
        Me.InnerPanel.TabIndex = 1
        '
        'FramePanel
        '
        Me.FramePanel.Controls.Add(Me.MainPanel)
        Me.FramePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FramePanel.Location = New System.Drawing.Point(0, 0)
        Me.FramePanel.Name = "FramePanel"
        Me.FramePanel.Padding = New System.Windows.Forms.Padding(10)
        Me.FramePanel.Size = New System.Drawing.Size(1520, 1521)
        Me.FramePanel.TabIndex = 1522
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.CaptionTitle)
        Me.MainPanel.Controls.Add(Me.CaptionOne)
        Me.MainPanel.Controls.Add(Me.CaptionTwo)
        Me.MainPanel.Controls.Add(Me.CaptionThree)
        Me.MainPanel.Controls.Add(Me.CaptionFour)
        Me.MainPanel.Controls.Add(Me.CaptionFive)
        Me.MainPanel.Controls.Add(Me.CaptionSix)
        Me.MainPanel.Controls.Add(Me.CaptionSeven)
        Me.MainPanel.Controls.Add(Me.CaptionEight)
        Me.MainPanel.Controls.Add(Me.ExtendCheckThree)
        Me.MainPanel.Controls.Add(Me.ExtendCheckFour)
        Me.MainPanel.Controls.Add(Me.ExtendCheckOne)
        Me.MainPanel.Controls.Add(Me.ExtendCheckTwo)
        Me.MainPanel.Controls.Add(Me.ExtendSpinFour)
        Me.MainPanel.Controls.Add(Me.ExtendSpinThree)
        Me.MainPanel.Controls.Add(Me.ExtendSpinTwo)
        Me.MainPanel.Controls.Add(Me.ExtendSpinOne)
        Me.MainPanel.Controls.Add(Me.LineContainer)
        Me.MainPanel.Controls.Add(Me.PlaceholderLabel)
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainPanel.Location = New System.Drawing.Point(10, 10)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(776, 989)
        Me.MainPanel.TabIndex = 1523
        '
        'CaptionTitle
        '
        Me.CaptionTitle.AutoSize = True
        Me.CaptionTitle.Location = New System.Drawing.Point(191, 678)
        Me.CaptionTitle.Margin = New System.Windows.Forms.Padding(5)
        Me.CaptionTitle.Name = "CaptionTitle"
        Me.CaptionTitle.Size = New System.Drawing.Size(833, 16)
        Me.CaptionTitle.TabIndex = 14
        Me.CaptionTitle.Text = "Start First Extend"
        '
        'CaptionOne
        '
        Me.CaptionOne.AutoSize = True
        Me.CaptionOne.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionOne.Location = New System.Drawing.Point(1524, 814)
        Me.CaptionOne.Margin = New System.Windows.Forms.Padding(5)
        Me.CaptionOne.Name = "CaptionOne"
        Me.CaptionOne.Size = New System.Drawing.Size(19, 18)
        Me.CaptionOne.TabIndex = 13
        Me.CaptionOne.Text = "Angle"
        '
        'CaptionTwo
        '
        Me.CaptionTwo.AutoSize = True
        Me.CaptionTwo.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionTwo.Location = New System.Drawing.Point(20, 814)
        Me.CaptionTwo.Margin = New System.Windows.Forms.Padding(5)
        Me.CaptionTwo.Name = "CaptionTwo"
        Me.CaptionTwo.Size = New System.Drawing.Size(19, 18)
        Me.CaptionTwo.TabIndex = 12
        Me.CaptionTwo.Text = "Angle"
        '
        'CaptionThree
        '
        Me.CaptionThree.AutoSize = True
        Me.CaptionThree.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionThree.Location = New System.Drawing.Point(1525, 61)
        Me.CaptionThree.Margin = New System.Windows.Forms.Padding(5)
        Me.CaptionThree.Name = "CaptionThree"
        Me.CaptionThree.Size = New System.Drawing.Size(18, 18)
        Me.CaptionThree.TabIndex = 11
        Me.CaptionThree.Text = "Line"
        '
        'CaptionFour
        '
        Me.CaptionFour.AutoSize = True
        Me.CaptionFour.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionFour.Location = New System.Drawing.Point(21, 61)
        Me.CaptionFour.Margin = New System.Windows.Forms.Padding(5)
        Me.CaptionFour.Name = "CaptionFour"
        Me.CaptionFour.Size = New System.Drawing.Size(18, 18)
        Me.CaptionFour.TabIndex = 10
        Me.CaptionFour.Text = "Line"
        '
        'CaptionFive
        '
        Me.CaptionFive.AutoSize = True
        Me.CaptionFive.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionFive.Location = New System.Drawing.Point(734, 20)
        Me.CaptionFive.Margin = New System.Windows.Forms.Padding(5)
        Me.CaptionFive.Name = "CaptionFive"
        Me.CaptionFive.Size = New System.Drawing.Size(18, 18)
        Me.CaptionFive.TabIndex = 9
        Me.CaptionFive.Text = "Left"
        '
        'CaptionSix
        '
        Me.CaptionSix.AutoSize = True
        Me.CaptionSix.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionSix.Location = New System.Drawing.Point(734, 1526)
        Me.CaptionSix.Margin = New System.Windows.Forms.Padding(5)
        Me.CaptionSix.Name = "CaptionSix"
        Me.CaptionSix.Size = New System.Drawing.Size(18, 18)
        Me.CaptionSix.TabIndex = 8
        Me.CaptionSix.Text = "Left"
        '
        'CaptionSeven
        '
        Me.CaptionSeven.AutoSize = True
        Me.CaptionSeven.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionSeven.Location = New System.Drawing.Point(65, 20)
        Me.CaptionSeven.Margin = New System.Windows.Forms.Padding(5)
        Me.CaptionSeven.Name = "CaptionSeven"
        Me.CaptionSeven.Size = New System.Drawing.Size(18, 18)
        Me.CaptionSeven.TabIndex = 7
        Me.CaptionSeven.Text = "Right"
        '
        'CaptionEight
        '
        Me.CaptionEight.AutoSize = True
        Me.CaptionEight.Font = New System.Drawing.Font("Times New Roman", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaptionEight.Location = New System.Drawing.Point(65, 1526)
        Me.CaptionEight.Margin = New System.Windows.Forms.Padding(5)
        Me.CaptionEight.Name = "CaptionEight"
        Me.CaptionEight.Size = New System.Drawing.Size(18, 18)
        Me.CaptionEight.TabIndex = 6
        Me.CaptionEight.Text = "Right"
        '
        'ExtendCheckThree
        '
        Me.ExtendCheckThree.AutoSize = True
        Me.ExtendCheckThree.Location = New System.Drawing.Point(728, 287)
        Me.ExtendCheckThree.Margin = New System.Windows.Forms.Padding(5)
        Me.ExtendCheckThree.Name = "ExtendCheckThree"
        Me.ExtendCheckThree.Size = New System.Drawing.Size(42, 20)
        Me.ExtendCheckThree.TabIndex = 7
        Me.ExtendCheckThree.Tag = "Font"
        Me.ExtendCheckThree.Text = "Font"
        Me.ExtendCheckThree.UseVisualStyleBackColor = True
        '
        'ExtendCheckFour
        '
        Me.ExtendCheckFour.AutoSize = True
        Me.ExtendCheckFour.Location = New System.Drawing.Point(728, 1527)
        Me.ExtendCheckFour.Margin = New System.Windows.Forms.Padding(5)
        Me.ExtendCheckFour.Name = "ExtendCheckFour"
        Me.ExtendCheckFour.Size = New System.Drawing.Size(42, 20)
        Me.ExtendCheckFour.TabIndex = 6
        Me.ExtendCheckFour.Tag = "Font"
        Me.ExtendCheckFour.Text = "Border"
        Me.ExtendCheckFour.UseVisualStyleBackColor = True
        '
        'ExtendCheckOne
        '
        Me.ExtendCheckOne.AutoSize = True
        Me.ExtendCheckOne.Location = New System.Drawing.Point(728, 956)
        Me.ExtendCheckOne.Margin = New System.Windows.Forms.Padding(5)
        Me.ExtendCheckOne.Name = "ExtendCheckOne"
        Me.ExtendCheckOne.Size = New System.Drawing.Size(41, 20)
        Me.ExtendCheckOne.TabIndex = 5
        Me.ExtendCheckOne.Tag = "Font"
        Me.ExtendCheckOne.Text = "Font"
        Me.ExtendCheckOne.UseVisualStyleBackColor = True
        '
        'ExtendCheckTwo
        '
        Me.ExtendCheckTwo.AutoSize = True
        Me.ExtendCheckTwo.Location = New System.Drawing.Point(728, 1528)
        Me.ExtendCheckTwo.Margin = New System.Windows.Forms.Padding(5)
        Me.ExtendCheckTwo.Name = "ExtendCheckTwo"
        Me.ExtendCheckTwo.Size = New System.Drawing.Size(42, 20)
        Me.ExtendCheckTwo.TabIndex = 4
        Me.ExtendCheckTwo.Tag = "Font"
        Me.ExtendCheckTwo.Text = "Start"
        Me.ExtendCheckTwo.UseVisualStyleBackColor = True
        '
        'ExtendSpinFour
        '
        Me.ExtendSpinFour.Location = New System.Drawing.Point(1184, 61)
        Me.ExtendSpinFour.Margin = New System.Windows.Forms.Padding(5)
        Me.ExtendSpinFour.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.ExtendSpinFour.Name = "ExtendSpinFour"
        Me.ExtendSpinFour.Size = New System.Drawing.Size(45, 87)
        Me.ExtendSpinFour.TabIndex = 1
        Me.ExtendSpinFour.Tag = "Thick"
        '
        'ExtendSpinThree
        '
        Me.ExtendSpinThree.Location = New System.Drawing.Point(1184, 540)
        Me.ExtendSpinThree.Margin = New System.Windows.Forms.Padding(5)
        Me.ExtendSpinThree.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.ExtendSpinThree.Name = "ExtendSpinThree"
        Me.ExtendSpinThree.Size = New System.Drawing.Size(45, 87)
        Me.ExtendSpinThree.TabIndex = 3
        Me.ExtendSpinThree.Tag = "Thick"
        '
        'ExtendSpinTwo
        '
        Me.ExtendSpinTwo.Location = New System.Drawing.Point(580, 1529)
        Me.ExtendSpinTwo.Margin = New System.Windows.Forms.Padding(5)
        Me.ExtendSpinTwo.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.ExtendSpinTwo.Name = "ExtendSpinTwo"
        Me.ExtendSpinTwo.Size = New System.Drawing.Size(45, 87)
        Me.ExtendSpinTwo.TabIndex = 2
        Me.ExtendSpinTwo.Tag = "Thick"
        '
        'ExtendSpinOne
        '
        Me.ExtendSpinOne.Location = New System.Drawing.Point(52, 1529)
        Me.ExtendSpinOne.Margin = New System.Windows.Forms.Padding(5)
        Me.ExtendSpinOne.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.ExtendSpinOne.Name = "ExtendSpinOne"
        Me.ExtendSpinOne.Size = New System.Drawing.Size(45, 87)
        Me.ExtendSpinOne.TabIndex = 0
        Me.ExtendSpinOne.Tag = "Thick"
        '
        'LineContainer
        '
        Me.LineContainer.Location = New System.Drawing.Point(0, 0)
        Me.LineContainer.Margin = New System.Windows.Forms.Padding(0)
        Me.LineContainer.Name = "LineContainer"
        Me.LineContainer.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.ChartLine106, Me.ChartLine107, Me.ChartLine108, Me.ChartLine73, Me.ChartLine74, Me.ChartLine75, Me.ChartLine76, Me.ChartLine77, Me.ChartLine78, Me.ChartLine79, Me.ChartLine80, Me.ChartLine81, Me.ChartLine82, Me.ChartLine83, Me.ChartLine84, Me.ChartLine85, Me.ChartLine86, Me.ChartLine87, Me.ChartLine88, Me.ChartLine89, Me.ChartLine90, Me.ChartLine91, Me.ChartLine92, Me.ChartLine93, Me.ChartLine94, Me.ChartLine95, Me.ChartLine96, Me.ChartLine97, Me.ChartLine98, Me.ChartLine99, Me.ChartLine100, Me.ChartLine101, Me.ChartLine102, Me.ChartLine103, Me.ChartLine104, Me.ChartLine105, Me.ChartLine66, Me.ChartLine67, Me.ChartLine68, Me.ChartLine69, Me.ChartLine70, Me.ChartLine71, Me.ChartLine72, Me.ChartLine60, Me.ChartLine61, Me.ChartLine62, Me.ChartLine63, Me.ChartLine64, Me.ChartLine65, Me.ChartLine53, Me.ChartLine54, Me.ChartLine55, Me.ChartLine56, Me.ChartLine57, Me.ChartLine58, Me.ChartLine59, Me.ChartLine50, Me.ChartLine51, Me.ChartLine52, Me.ChartLine44, Me.ChartLine45, Me.ChartLine46, Me.ChartLine47, Me.ChartLine48, Me.ChartLine49, Me.ChartLine41, Me.ChartLine42, Me.ChartLine43, Me.ChartLine38, Me.ChartLine39, Me.ChartLine40, Me.ChartLine31, Me.ChartLine32, Me.ChartLine33, Me.ChartLine34, Me.ChartLine35, Me.ChartLine36, Me.ChartLine37, Me.ChartLine29, Me.ChartLine30, Me.ChartLine23, Me.ChartLine24, Me.ChartLine25, Me.ChartLine26, Me.ChartLine27, Me.ChartLine28, Me.ChartLine17, Me.ChartLine18, Me.ChartLine19, Me.ChartLine20, Me.ChartLine21, Me.ChartLine22, Me.ChartLine14, Me.ChartLine15, Me.ChartLine16, Me.ChartLine13, Me.ChartLine12, Me.ChartLine10, Me.ChartLine11, Me.ChartLine08, Me.ChartLine09, Me.ChartLine03, Me.ChartLine04, Me.ChartLine05, Me.ChartLine06, Me.ChartLine07, Me.ChartLine01, Me.ChartLine02})
        Me.LineContainer.Size = New System.Drawing.Size(776, 989)
        Me.LineContainer.TabIndex = 0
        Me.LineContainer.TabStop = False
        '
        'ChartLine106
        '
        Me.ChartLine106.Name = "ChartLine106"
        Me.ChartLine106.X1 = 59
        Me.ChartLine106.X2 = 91
        Me.ChartLine106.Y1 = 80
        Me.ChartLine106.Y2 = 80
        '
        'ChartLine107
        '
        Me.ChartLine107.Name = "ChartLine107"
        Me.ChartLine107.X1 = 59
        Me.ChartLine107.X2 = 67
        Me.ChartLine107.Y1 = 80
        Me.ChartLine107.Y2 = 329
        '
        'ChartLine108
        '
        Me.ChartLine108.Name = "ChartLine108"
        Me.ChartLine108.X1 = 59
        Me.ChartLine108.X2 = 67
        Me.ChartLine108.Y1 = 80
        Me.ChartLine108.Y2 = 36
        '
        'ChartLine73
        '
        Me.ChartLine73.Name = "ChartLine73"
        Me.ChartLine73.X1 = 59
        Me.ChartLine73.X2 = 91
        Me.ChartLine73.Y1 = 58
        Me.ChartLine73.Y2 = 58
        '
        'ChartLine74
        '
        Me.ChartLine74.Name = "ChartLine74"
        Me.ChartLine74.X1 = 59
        Me.ChartLine74.X2 = 67
        Me.ChartLine74.Y1 = 58
        Me.ChartLine74.Y2 = 1146
        '
        'ChartLine75
        '
        Me.ChartLine75.Name = "ChartLine75"
        Me.ChartLine75.X1 = 59
        Me.ChartLine75.X2 = 67
        Me.ChartLine75.Y1 = 58
        Me.ChartLine75.Y2 = 51
        '
        'ChartLine76
        '
        Me.ChartLine76.Name = "ChartLine76"
        Me.ChartLine76.X1 = 59
        Me.ChartLine76.X2 = 91
        Me.ChartLine76.Y1 = 1530
        Me.ChartLine76.Y2 = 1530
        '
        'ChartLine77
        '
        Me.ChartLine77.Name = "ChartLine77"
        Me.ChartLine77.X1 = 59
        Me.ChartLine77.X2 = 67
        Me.ChartLine77.Y1 = 1530
        Me.ChartLine77.Y2 = 1531
        '
        'ChartLine78
        '
        Me.ChartLine78.Name = "ChartLine78"
        Me.ChartLine78.X1 = 59
        Me.ChartLine78.X2 = 67
        Me.ChartLine78.Y1 = 1530
        Me.ChartLine78.Y2 = 1532
        '
        'ChartLine79
        '
        Me.ChartLine79.Name = "ChartLine79"
        Me.ChartLine79.X1 = 59
        Me.ChartLine79.X2 = 91
        Me.ChartLine79.Y1 = 1533
        Me.ChartLine79.Y2 = 1533
        '
        'ChartLine80
        '
        Me.ChartLine80.Name = "ChartLine80"
        Me.ChartLine80.X1 = 59
        Me.ChartLine80.X2 = 67
        Me.ChartLine80.Y1 = 1533
        Me.ChartLine80.Y2 = 747
        '
        'ChartLine81
        '
        Me.ChartLine81.Name = "ChartLine81"
        Me.ChartLine81.X1 = 59
        Me.ChartLine81.X2 = 67
        Me.ChartLine81.Y1 = 1533
        Me.ChartLine81.Y2 = 127
        '
        'ChartLine82
        '
        Me.ChartLine82.Name = "ChartLine82"
        Me.ChartLine82.X1 = 577
        Me.ChartLine82.X2 = 1534
        Me.ChartLine82.Y1 = 1530
        Me.ChartLine82.Y2 = 1530
        '
        'ChartLine83
        '
        Me.ChartLine83.Name = "ChartLine83"
        Me.ChartLine83.X1 = 945
        Me.ChartLine83.X2 = 1534
        Me.ChartLine83.Y1 = 1531
        Me.ChartLine83.Y2 = 1530
        '
        'ChartLine84
        '
        Me.ChartLine84.Name = "ChartLine84"
        Me.ChartLine84.X1 = 945
        Me.ChartLine84.X2 = 1534
        Me.ChartLine84.Y1 = 1532
        Me.ChartLine84.Y2 = 1530
        '
        'ChartLine85
        '
        Me.ChartLine85.Name = "ChartLine85"
        Me.ChartLine85.X1 = 577
        Me.ChartLine85.X2 = 1534
        Me.ChartLine85.Y1 = 1533
        Me.ChartLine85.Y2 = 1533
        '
        'ChartLine86
        '
        Me.ChartLine86.Name = "ChartLine86"
        Me.ChartLine86.X1 = 945
        Me.ChartLine86.X2 = 1534
        Me.ChartLine86.Y1 = 747
        Me.ChartLine86.Y2 = 1533
        '
        'ChartLine87
        '
        Me.ChartLine87.Name = "ChartLine87"
        Me.ChartLine87.X1 = 945
        Me.ChartLine87.X2 = 1534
        Me.ChartLine87.Y1 = 127
        Me.ChartLine87.Y2 = 1533
        '
        'ChartLine88
        '
        Me.ChartLine88.Name = "ChartLine88"
        Me.ChartLine88.X1 = 577
        Me.ChartLine88.X2 = 1534
        Me.ChartLine88.Y1 = 80
        Me.ChartLine88.Y2 = 80
        '
        'ChartLine89
        '
        Me.ChartLine89.Name = "ChartLine89"
        Me.ChartLine89.X1 = 945
        Me.ChartLine89.X2 = 1534
        Me.ChartLine89.Y1 = 329
        Me.ChartLine89.Y2 = 80
        '
        'ChartLine90
        '
        Me.ChartLine90.Name = "ChartLine90"
        Me.ChartLine90.X1 = 945
        Me.ChartLine90.X2 = 1534
        Me.ChartLine90.Y1 = 36
        Me.ChartLine90.Y2 = 80
        '
        'ChartLine91
        '
        Me.ChartLine91.Name = "ChartLine91"
        Me.ChartLine91.X1 = 577
        Me.ChartLine91.X2 = 1534
        Me.ChartLine91.Y1 = 58
        Me.ChartLine91.Y2 = 58
        '
        'ChartLine92
        '
        Me.ChartLine92.Name = "ChartLine92"
        Me.ChartLine92.X1 = 945
        Me.ChartLine92.X2 = 1534
        Me.ChartLine92.Y1 = 1146
        Me.ChartLine92.Y2 = 58
        '
        'ChartLine93
        '
        Me.ChartLine93.Name = "ChartLine93"
        Me.ChartLine93.X1 = 945
        Me.ChartLine93.X2 = 1534
        Me.ChartLine93.Y1 = 51
        Me.ChartLine93.Y2 = 58
        '
        'ChartLine94
        '
        Me.ChartLine94.Name = "ChartLine94"
        Me.ChartLine94.X1 = 1535
        Me.ChartLine94.X2 = 1536
        Me.ChartLine94.Y1 = 1534
        Me.ChartLine94.Y2 = 1537
        '
        'ChartLine95
        '
        Me.ChartLine95.Name = "ChartLine95"
        Me.ChartLine95.X1 = 1535
        Me.ChartLine95.X2 = 1538
        Me.ChartLine95.Y1 = 1534
        Me.ChartLine95.Y2 = 1537
        '
        'ChartLine96
        '
        Me.ChartLine96.Name = "ChartLine96"
        Me.ChartLine96.X1 = 1535
        Me.ChartLine96.X2 = 1535
        Me.ChartLine96.Y1 = 577
        Me.ChartLine96.Y2 = 1534
        '
        'ChartLine97
        '
        Me.ChartLine97.Name = "ChartLine97"
        Me.ChartLine97.X1 = 1539
        Me.ChartLine97.X2 = 128
        Me.ChartLine97.Y1 = 1534
        Me.ChartLine97.Y2 = 1537
        '
        'ChartLine98
        '
        Me.ChartLine98.Name = "ChartLine98"
        Me.ChartLine98.X1 = 1539
        Me.ChartLine98.X2 = 805
        Me.ChartLine98.Y1 = 1534
        Me.ChartLine98.Y2 = 1537
        '
        'ChartLine99
        '
        Me.ChartLine99.Name = "ChartLine99"
        Me.ChartLine99.X1 = 1539
        Me.ChartLine99.X2 = 1539
        Me.ChartLine99.Y1 = 577
        Me.ChartLine99.Y2 = 1534
        '
        'ChartLine100
        '
        Me.ChartLine100.Name = "ChartLine100"
        Me.ChartLine100.X1 = 81
        Me.ChartLine100.X2 = 40
        Me.ChartLine100.Y1 = 1534
        Me.ChartLine100.Y2 = 1537
        '
        'ChartLine101
        '
        Me.ChartLine101.Name = "ChartLine101"
        Me.ChartLine101.X1 = 81
        Me.ChartLine101.X2 = 82
        Me.ChartLine101.Y1 = 1534
        Me.ChartLine101.Y2 = 1537
        '
        'ChartLine102
        '
        Me.ChartLine102.Name = "ChartLine102"
        Me.ChartLine102.X1 = 81
        Me.ChartLine102.X2 = 81
        Me.ChartLine102.Y1 = 577
        Me.ChartLine102.Y2 = 1534
        '
        'ChartLine103
        '
        Me.ChartLine103.Name = "ChartLine103"
        Me.ChartLine103.X1 = 59
        Me.ChartLine103.X2 = 60
        Me.ChartLine103.Y1 = 1534
        Me.ChartLine103.Y2 = 1537
        '
        'ChartLine104
        '
        Me.ChartLine104.Name = "ChartLine104"
        Me.ChartLine104.X1 = 59
        Me.ChartLine104.X2 = 525
        Me.ChartLine104.Y1 = 1534
        Me.ChartLine104.Y2 = 1537
        '
        'ChartLine105
        '
        Me.ChartLine105.Name = "ChartLine105"
        Me.ChartLine105.X1 = 59
        Me.ChartLine105.X2 = 59
        Me.ChartLine105.Y1 = 577
        Me.ChartLine105.Y2 = 1534
        '
        'ChartLine66
        '
        Me.ChartLine66.Name = "ChartLine66"
        Me.ChartLine66.X1 = 1535
        Me.ChartLine66.X2 = 1536
        Me.ChartLine66.Y1 = 57
        Me.ChartLine66.Y2 = 65
        '
        'ChartLine67
        '
        Me.ChartLine67.Name = "ChartLine67"
        Me.ChartLine67.X1 = 1535
        Me.ChartLine67.X2 = 1538
        Me.ChartLine67.Y1 = 57
        Me.ChartLine67.Y2 = 65
        '
        'ChartLine68
        '
        Me.ChartLine68.Name = "ChartLine68"
        Me.ChartLine68.X1 = 1535
        Me.ChartLine68.X2 = 1535
        Me.ChartLine68.Y1 = 57
        Me.ChartLine68.Y2 = 89
        '
        'ChartLine69
        '
        Me.ChartLine69.Name = "ChartLine69"
        Me.ChartLine69.X1 = 1539
        Me.ChartLine69.X2 = 128
        Me.ChartLine69.Y1 = 57
        Me.ChartLine69.Y2 = 65
        '
        'ChartLine70
        '
        Me.ChartLine70.Name = "ChartLine70"
        Me.ChartLine70.X1 = 1539
        Me.ChartLine70.X2 = 805
        Me.ChartLine70.Y1 = 57
        Me.ChartLine70.Y2 = 65
        '
        'ChartLine71
        '
        Me.ChartLine71.Name = "ChartLine71"
        Me.ChartLine71.X1 = 1539
        Me.ChartLine71.X2 = 1539
        Me.ChartLine71.Y1 = 57
        Me.ChartLine71.Y2 = 89
        '
        'ChartLine72
        '
        Me.ChartLine72.AccessibleDescription = "Border"
        Me.ChartLine72.BorderColor = System.Drawing.Color.Silver
        Me.ChartLine72.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ChartLine72.BorderWidth = 2
        Me.ChartLine72.Name = "ChartLine72"
        Me.ChartLine72.X1 = 1540
        Me.ChartLine72.X2 = 1540
        Me.ChartLine72.Y1 = 559
        Me.ChartLine72.Y2 = 1540
        '
        'ChartLine60
        '
        Me.ChartLine60.AccessibleDescription = "Border"
        Me.ChartLine60.BorderColor = System.Drawing.Color.Silver
        Me.ChartLine60.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ChartLine60.BorderWidth = 2
        Me.ChartLine60.Name = "ChartLine60"
        Me.ChartLine60.X1 = 44
        Me.ChartLine60.X2 = 44
        Me.ChartLine60.Y1 = 763
        Me.ChartLine60.Y2 = 1541
        '
        'ChartLine61
        '
        Me.ChartLine61.AccessibleDescription = "Border"
        Me.ChartLine61.BorderColor = System.Drawing.Color.Silver
        Me.ChartLine61.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ChartLine61.BorderWidth = 2
        Me.ChartLine61.Name = "ChartLine61"
        Me.ChartLine61.X1 = 44
        Me.ChartLine61.X2 = 44
        Me.ChartLine61.Y1 = 43
        Me.ChartLine61.Y2 = 103
        '
        'ChartLine62
        '
        Me.ChartLine62.AccessibleDescription = "Border"
        Me.ChartLine62.BorderColor = System.Drawing.Color.Silver
        Me.ChartLine62.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ChartLine62.BorderWidth = 2
        Me.ChartLine62.Name = "ChartLine62"
        Me.ChartLine62.X1 = 43
        Me.ChartLine62.X2 = 103
        Me.ChartLine62.Y1 = 1541
        Me.ChartLine62.Y2 = 1541
        '
        'ChartLine63
        '
        Me.ChartLine63.AccessibleDescription = "Border"
        Me.ChartLine63.BorderColor = System.Drawing.Color.Silver
        Me.ChartLine63.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ChartLine63.BorderWidth = 2
        Me.ChartLine63.Name = "ChartLine63"
        Me.ChartLine63.X1 = 559
        Me.ChartLine63.X2 = 1540
        Me.ChartLine63.Y1 = 1541
        Me.ChartLine63.Y2 = 1541
        '
        'ChartLine64
        '
        Me.ChartLine64.AccessibleDescription = "Border"
        Me.ChartLine64.BorderColor = System.Drawing.Color.Silver
        Me.ChartLine64.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ChartLine64.BorderWidth = 2
        Me.ChartLine64.Name = "ChartLine64"
        Me.ChartLine64.X1 = 43
        Me.ChartLine64.X2 = 103
        Me.ChartLine64.Y1 = 43
        Me.ChartLine64.Y2 = 43
        '
        'ChartLine65
        '
        Me.ChartLine65.AccessibleDescription = "Border"
        Me.ChartLine65.BorderColor = System.Drawing.Color.Silver
        Me.ChartLine65.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ChartLine65.BorderWidth = 2
        Me.ChartLine65.Name = "ChartLine65"
        Me.ChartLine65.X1 = 1540
        Me.ChartLine65.X2 = 1540
        Me.ChartLine65.Y1 = 42
        Me.ChartLine65.Y2 = 102
        '
        'ChartLine53
        '
        Me.ChartLine53.AccessibleDescription = "Border"
        Me.ChartLine53.BorderColor = System.Drawing.Color.Silver
        Me.ChartLine53.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ChartLine53.BorderWidth = 2
        Me.ChartLine53.Name = "ChartLine53"
        Me.ChartLine53.X1 = 560
        Me.ChartLine53.X2 = 1245
        Me.ChartLine53.Y1 = 43
        Me.ChartLine53.Y2 = 43
        '
        'ChartLine54
        '
        Me.ChartLine54.Name = "ChartLine54"
        Me.ChartLine54.X1 = 81
        Me.ChartLine54.X2 = 40
        Me.ChartLine54.Y1 = 57
        Me.ChartLine54.Y2 = 65
        '
        'ChartLine55
        '
        Me.ChartLine55.Name = "ChartLine55"
        Me.ChartLine55.X1 = 81
        Me.ChartLine55.X2 = 82
        Me.ChartLine55.Y1 = 57
        Me.ChartLine55.Y2 = 65
        '
        'ChartLine56
        '
        Me.ChartLine56.Name = "ChartLine56"
        Me.ChartLine56.X1 = 81
        Me.ChartLine56.X2 = 81
        Me.ChartLine56.Y1 = 57
        Me.ChartLine56.Y2 = 89
        '
        'ChartLine57
        '
        Me.ChartLine57.Name = "ChartLine57"
        Me.ChartLine57.X1 = 59
        Me.ChartLine57.X2 = 59
        Me.ChartLine57.Y1 = 57
        Me.ChartLine57.Y2 = 89
        '
        'ChartLine58
        '
        Me.ChartLine58.Name = "ChartLine58"
        Me.ChartLine58.X1 = 59
        Me.ChartLine58.X2 = 525
        Me.ChartLine58.Y1 = 57
        Me.ChartLine58.Y2 = 65
        '
        'ChartLine59
        '
        Me.ChartLine59.Name = "ChartLine59"
        Me.ChartLine59.X1 = 59
        Me.ChartLine59.X2 = 60
        Me.ChartLine59.Y1 = 57
        Me.ChartLine59.Y2 = 65
        '
        'ChartLine50
        '
        Me.ChartLine50.Name = "ChartLine50"
        Me.ChartLine50.X1 = 208
        Me.ChartLine50.X2 = 208
        Me.ChartLine50.Y1 = 577
        Me.ChartLine50.Y2 = 1534
        '
        'ChartLine51
        '
        Me.ChartLine51.Name = "ChartLine51"
        Me.ChartLine51.X1 = 208
        Me.ChartLine51.X2 = 53
        Me.ChartLine51.Y1 = 1534
        Me.ChartLine51.Y2 = 1537
        '
        'ChartLine52
        '
        Me.ChartLine52.Name = "ChartLine52"
        Me.ChartLine52.X1 = 208
        Me.ChartLine52.X2 = 637
        Me.ChartLine52.Y1 = 1534
        Me.ChartLine52.Y2 = 1537
        '
        'ChartLine44
        '
        Me.ChartLine44.Name = "ChartLine44"
        Me.ChartLine44.X1 = 519
        Me.ChartLine44.X2 = 529
        Me.ChartLine44.Y1 = 1534
        Me.ChartLine44.Y2 = 1537
        '
        'ChartLine45
        '
        Me.ChartLine45.Name = "ChartLine45"
        Me.ChartLine45.X1 = 519
        Me.ChartLine45.X2 = 748
        Me.ChartLine45.Y1 = 1534
        Me.ChartLine45.Y2 = 1537
        '
        'ChartLine46
        '
        Me.ChartLine46.Name = "ChartLine46"
        Me.ChartLine46.X1 = 519
        Me.ChartLine46.X2 = 519
        Me.ChartLine46.Y1 = 577
        Me.ChartLine46.Y2 = 1534
        '
        'ChartLine47
        '
        Me.ChartLine47.Name = "ChartLine47"
        Me.ChartLine47.X1 = 519
        Me.ChartLine47.X2 = 519
        Me.ChartLine47.Y1 = 57
        Me.ChartLine47.Y2 = 89
        '
        'ChartLine48
        '
        Me.ChartLine48.Name = "ChartLine48"
        Me.ChartLine48.X1 = 519
        Me.ChartLine48.X2 = 748
        Me.ChartLine48.Y1 = 57
        Me.ChartLine48.Y2 = 65
        '
        'ChartLine49
        '
        Me.ChartLine49.Name = "ChartLine49"
        Me.ChartLine49.X1 = 519
        Me.ChartLine49.X2 = 529
        Me.ChartLine49.Y1 = 57
        Me.ChartLine49.Y2 = 65
        '
        'ChartLine41
        '
        Me.ChartLine41.Name = "ChartLine41"
        Me.ChartLine41.X1 = 208
        Me.ChartLine41.X2 = 637
        Me.ChartLine41.Y1 = 57
        Me.ChartLine41.Y2 = 65
        '
        'ChartLine42
        '
        Me.ChartLine42.Name = "ChartLine42"
        Me.ChartLine42.X1 = 208
        Me.ChartLine42.X2 = 53
        Me.ChartLine42.Y1 = 57
        Me.ChartLine42.Y2 = 65
        '
        'ChartLine43
        '
        Me.ChartLine43.Name = "ChartLine43"
        Me.ChartLine43.X1 = 208
        Me.ChartLine43.X2 = 208
        Me.ChartLine43.Y1 = 57
        Me.ChartLine43.Y2 = 89
        '
        'ChartLine38
        '
        Me.ChartLine38.Name = "ChartLine38"
        Me.ChartLine38.X1 = 59
        Me.ChartLine38.X2 = 67
        Me.ChartLine38.Y1 = 522
        Me.ChartLine38.Y2 = 562
        '
        'ChartLine39
        '
        Me.ChartLine39.Name = "ChartLine39"
        Me.ChartLine39.X1 = 59
        Me.ChartLine39.X2 = 67
        Me.ChartLine39.Y1 = 522
        Me.ChartLine39.Y2 = 152
        '
        'ChartLine40
        '
        Me.ChartLine40.Name = "ChartLine40"
        Me.ChartLine40.X1 = 59
        Me.ChartLine40.X2 = 91
        Me.ChartLine40.Y1 = 522
        Me.ChartLine40.Y2 = 522
        '
        'ChartLine31
        '
        Me.ChartLine31.Name = "ChartLine31"
        Me.ChartLine31.X1 = 59
        Me.ChartLine31.X2 = 91
        Me.ChartLine31.Y1 = 62
        Me.ChartLine31.Y2 = 62
        '
        'ChartLine32
        '
        Me.ChartLine32.Name = "ChartLine32"
        Me.ChartLine32.X1 = 59
        Me.ChartLine32.X2 = 67
        Me.ChartLine32.Y1 = 62
        Me.ChartLine32.Y2 = 52
        '
        'ChartLine33
        '
        Me.ChartLine33.Name = "ChartLine33"
        Me.ChartLine33.X1 = 59
        Me.ChartLine33.X2 = 67
        Me.ChartLine33.Y1 = 62
        Me.ChartLine33.Y2 = 633
        '
        'ChartLine34
        '
        Me.ChartLine34.Name = "ChartLine34"
        Me.ChartLine34.X1 = 577
        Me.ChartLine34.X2 = 1534
        Me.ChartLine34.Y1 = 522
        Me.ChartLine34.Y2 = 522
        '
        'ChartLine35
        '
        Me.ChartLine35.Name = "ChartLine35"
        Me.ChartLine35.X1 = 945
        Me.ChartLine35.X2 = 1534
        Me.ChartLine35.Y1 = 152
        Me.ChartLine35.Y2 = 522
        '
        'ChartLine36
        '
        Me.ChartLine36.Name = "ChartLine36"
        Me.ChartLine36.X1 = 945
        Me.ChartLine36.X2 = 1534
        Me.ChartLine36.Y1 = 562
        Me.ChartLine36.Y2 = 522
        '
        'ChartLine37
        '
        Me.ChartLine37.Name = "ChartLine37"
        Me.ChartLine37.X1 = 945
        Me.ChartLine37.X2 = 1534
        Me.ChartLine37.Y1 = 633
        Me.ChartLine37.Y2 = 62
        '
        'ChartLine29
        '
        Me.ChartLine29.Name = "ChartLine29"
        Me.ChartLine29.X1 = 945
        Me.ChartLine29.X2 = 1534
        Me.ChartLine29.Y1 = 52
        Me.ChartLine29.Y2 = 62
        '
        'ChartLine30
        '
        Me.ChartLine30.Name = "ChartLine30"
        Me.ChartLine30.X1 = 577
        Me.ChartLine30.X2 = 1534
        Me.ChartLine30.Y1 = 62
        Me.ChartLine30.Y2 = 62
        '
        'ChartLine23
        '
        Me.ChartLine23.AccessibleDescription = ""
        Me.ChartLine23.BorderWidth = 2
        Me.ChartLine23.Name = "ChartLine23"
        Me.ChartLine23.X1 = 104
        Me.ChartLine23.X2 = 559
        Me.ChartLine23.Y1 = 43
        Me.ChartLine23.Y2 = 43
        '
        'ChartLine24
        '
        Me.ChartLine24.BorderWidth = 2
        Me.ChartLine24.Name = "ChartLine24"
        Me.ChartLine24.X1 = 1542
        Me.ChartLine24.X2 = 1542
        Me.ChartLine24.Y1 = 36
        Me.ChartLine24.Y2 = 44
        '
        'ChartLine25
        '
        Me.ChartLine25.BorderWidth = 2
        Me.ChartLine25.Name = "ChartLine25"
        Me.ChartLine25.X1 = 519
        Me.ChartLine25.X2 = 519
        Me.ChartLine25.Y1 = 36
        Me.ChartLine25.Y2 = 44
        '
        'ChartLine26
        '
        Me.ChartLine26.BorderWidth = 2
        Me.ChartLine26.Name = "ChartLine26"
        Me.ChartLine26.X1 = 208
        Me.ChartLine26.X2 = 208
        Me.ChartLine26.Y1 = 36
        Me.ChartLine26.Y2 = 44
        '
        'ChartLine27
        '
        Me.ChartLine27.BorderWidth = 2
        Me.ChartLine27.Name = "ChartLine27"
        Me.ChartLine27.X1 = 104
        Me.ChartLine27.X2 = 104
        Me.ChartLine27.Y1 = 36
        Me.ChartLine27.Y2 = 44
        '
        'ChartLine28
        '
        Me.ChartLine28.BorderWidth = 2
        Me.ChartLine28.Name = "ChartLine28"
        Me.ChartLine28.X1 = 559
        Me.ChartLine28.X2 = 559
        Me.ChartLine28.Y1 = 36
        Me.ChartLine28.Y2 = 44
        '
        'ChartLine17
        '
        Me.ChartLine17.AccessibleDescription = "Border"
        Me.ChartLine17.BorderWidth = 2
        Me.ChartLine17.Name = "ChartLine17"
        Me.ChartLine17.X1 = 44
        Me.ChartLine17.X2 = 44
        Me.ChartLine17.Y1 = 102
        Me.ChartLine17.Y2 = 763
        '
        'ChartLine18
        '
        Me.ChartLine18.BorderWidth = 2
        Me.ChartLine18.Name = "ChartLine18"
        Me.ChartLine18.X1 = 36
        Me.ChartLine18.X2 = 44
        Me.ChartLine18.Y1 = 103
        Me.ChartLine18.Y2 = 103
        '
        'ChartLine19
        '
        Me.ChartLine19.BorderWidth = 2
        Me.ChartLine19.Name = "ChartLine19"
        Me.ChartLine19.X1 = 36
        Me.ChartLine19.X2 = 44
        Me.ChartLine19.Y1 = 62
        Me.ChartLine19.Y2 = 62
        '
        'ChartLine20
        '
        Me.ChartLine20.BorderWidth = 2
        Me.ChartLine20.Name = "ChartLine20"
        Me.ChartLine20.X1 = 36
        Me.ChartLine20.X2 = 45
        Me.ChartLine20.Y1 = 763
        Me.ChartLine20.Y2 = 763
        '
        'ChartLine21
        '
        Me.ChartLine21.BorderWidth = 2
        Me.ChartLine21.Name = "ChartLine21"
        Me.ChartLine21.X1 = 36
        Me.ChartLine21.X2 = 44
        Me.ChartLine21.Y1 = 1543
        Me.ChartLine21.Y2 = 1543
        '
        'ChartLine22
        '
        Me.ChartLine22.BorderWidth = 2
        Me.ChartLine22.Name = "ChartLine22"
        Me.ChartLine22.X1 = 36
        Me.ChartLine22.X2 = 45
        Me.ChartLine22.Y1 = 522
        Me.ChartLine22.Y2 = 522
        '
        'ChartLine14
        '
        Me.ChartLine14.AccessibleDescription = "Border"
        Me.ChartLine14.BorderColor = System.Drawing.Color.Silver
        Me.ChartLine14.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ChartLine14.BorderWidth = 2
        Me.ChartLine14.Name = "ChartLine14"
        Me.ChartLine14.X1 = 104
        Me.ChartLine14.X2 = 559
        Me.ChartLine14.Y1 = 763
        Me.ChartLine14.Y2 = 763
        '
        'ChartLine15
        '
        Me.ChartLine15.AccessibleDescription = "Border"
        Me.ChartLine15.BorderColor = System.Drawing.Color.Silver
        Me.ChartLine15.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ChartLine15.BorderWidth = 2
        Me.ChartLine15.Name = "ChartLine15"
        Me.ChartLine15.X1 = 104
        Me.ChartLine15.X2 = 559
        Me.ChartLine15.Y1 = 103
        Me.ChartLine15.Y2 = 103
        '
        'ChartLine16
        '
        Me.ChartLine16.AccessibleDescription = "Border"
        Me.ChartLine16.BorderColor = System.Drawing.Color.Silver
        Me.ChartLine16.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ChartLine16.BorderWidth = 2
        Me.ChartLine16.Name = "ChartLine16"
        Me.ChartLine16.X1 = 104
        Me.ChartLine16.X2 = 104
        Me.ChartLine16.Y1 = 103
        Me.ChartLine16.Y2 = 763
        '
        'ChartLine13
        '
        Me.ChartLine13.AccessibleDescription = "Border"
        Me.ChartLine13.BorderColor = System.Drawing.Color.LightGray
        Me.ChartLine13.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ChartLine13.BorderWidth = 2
        Me.ChartLine13.Name = "ChartLine13"
        Me.ChartLine13.X1 = 559
        Me.ChartLine13.X2 = 559
        Me.ChartLine13.Y1 = 103
        Me.ChartLine13.Y2 = 763
        '
        'ChartLine12
        '
        Me.ChartLine12.BorderWidth = 2
        Me.ChartLine12.Name = "ChartLine12"
        Me.ChartLine12.X1 = 1541
        Me.ChartLine12.X2 = 1544
        Me.ChartLine12.Y1 = 522
        Me.ChartLine12.Y2 = 522
        '
        'ChartLine10
        '
        Me.ChartLine10.BorderWidth = 2
        Me.ChartLine10.Name = "ChartLine10"
        Me.ChartLine10.X1 = 1541
        Me.ChartLine10.X2 = 1545
        Me.ChartLine10.Y1 = 1543
        Me.ChartLine10.Y2 = 1543
        '
        'ChartLine11
        '
        Me.ChartLine11.BorderWidth = 2
        Me.ChartLine11.Name = "ChartLine11"
        Me.ChartLine11.X1 = 1541
        Me.ChartLine11.X2 = 1544
        Me.ChartLine11.Y1 = 763
        Me.ChartLine11.Y2 = 763
        '
        'ChartLine08
        '
        Me.ChartLine08.BorderWidth = 2
        Me.ChartLine08.Name = "ChartLine08"
        Me.ChartLine08.X1 = 1541
        Me.ChartLine08.X2 = 1545
        Me.ChartLine08.Y1 = 62
        Me.ChartLine08.Y2 = 62
        '
        'ChartLine09
        '
        Me.ChartLine09.BorderWidth = 2
        Me.ChartLine09.Name = "ChartLine09"
        Me.ChartLine09.X1 = 1541
        Me.ChartLine09.X2 = 1545
        Me.ChartLine09.Y1 = 103
        Me.ChartLine09.Y2 = 103
        '
        'ChartLine03
        '
        Me.ChartLine03.BorderWidth = 2
        Me.ChartLine03.Name = "ChartLine03"
        Me.ChartLine03.X1 = 559
        Me.ChartLine03.X2 = 559
        Me.ChartLine03.Y1 = 1546
        Me.ChartLine03.Y2 = 1525
        '
        'ChartLine04
        '
        Me.ChartLine04.BorderWidth = 2
        Me.ChartLine04.Name = "ChartLine04"
        Me.ChartLine04.X1 = 104
        Me.ChartLine04.X2 = 104
        Me.ChartLine04.Y1 = 1524
        Me.ChartLine04.Y2 = 1546
        '
        'ChartLine05
        '
        Me.ChartLine05.BorderWidth = 2
        Me.ChartLine05.Name = "ChartLine05"
        Me.ChartLine05.X1 = 208
        Me.ChartLine05.X2 = 208
        Me.ChartLine05.Y1 = 1546
        Me.ChartLine05.Y2 = 1525
        '
        'ChartLine06
        '
        Me.ChartLine06.BorderWidth = 2
        Me.ChartLine06.Name = "ChartLine06"
        Me.ChartLine06.X1 = 519
        Me.ChartLine06.X2 = 519
        Me.ChartLine06.Y1 = 1546
        Me.ChartLine06.Y2 = 1525
        '
        'ChartLine07
        '
        Me.ChartLine07.BorderWidth = 2
        Me.ChartLine07.Name = "ChartLine07"
        Me.ChartLine07.X1 = 1542
        Me.ChartLine07.X2 = 1542
        Me.ChartLine07.Y1 = 1546
        Me.ChartLine07.Y2 = 1525
        '
        'ChartLine01
        '
        Me.ChartLine01.AccessibleDescription = "Border"
        Me.ChartLine01.BorderWidth = 2
        Me.ChartLine01.Name = "ChartLine01"
        Me.ChartLine01.X1 = 1540
        Me.ChartLine01.X2 = 1540
        Me.ChartLine01.Y1 = 103
        Me.ChartLine01.Y2 = 763
        '
        'ChartLine02
        '
        Me.ChartLine02.AccessibleDescription = "Border"
        Me.ChartLine02.BorderWidth = 2
        Me.ChartLine02.Name = "ChartLine02"
        Me.ChartLine02.X1 = 104
        Me.ChartLine02.X2 = 559
        Me.ChartLine02.Y1 = 1541
        Me.ChartLine02.Y2 = 1541
        '
        'PlaceholderLabel
        '
        Me.PlaceholderLabel.Location = New System.Drawing.Point(1547, 1547)
        Me.PlaceholderLabel.Margin = New System.Windows.Forms.Padding(5)
        Me.PlaceholderLabel.Name = "PlaceholderLabel"
        Me.PlaceholderLabel.Size = New System.Drawing.Size(10, 10)
        Me.PlaceholderLabel.TabIndex = 5
        '
        'ButtonPanel
        '
        Me.ButtonPanel.Controls.Add(Me.ApplyButton)
        Me.ButtonPanel.Controls.Add(Me.CloseButton)
        Me.ButtonPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ButtonPanel.Location = New System.Drawing.Point(5, 1548)
        Me.ButtonPanel.Name = "ButtonPanel"
        Me.ButtonPanel.Size = New System.Drawing.Size(1518, 45)
        Me.ButtonPanel.TabIndex = 0
        '
        'ApplyButton
        '
        Me.ApplyButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ApplyButton.Location = New System.Drawing.Point(654, 5)
        Me.ApplyButton.Margin = New System.Windows.Forms.Padding(5)
        Me.ApplyButton.Name = "ApplyButton"
        Me.ApplyButton.Size = New System.Drawing.Size(100, 35)
        Me.ApplyButton.TabIndex = 8
        Me.ApplyButton.Text = "Previous"
        Me.ApplyButton.UseVisualStyleBackColor = True
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.Location = New System.Drawing.Point(1549, 5)
        Me.CloseButton.Margin = New System.Windows.Forms.Padding(5)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(100, 35)
        Me.CloseButton.TabIndex = 9
        Me.CloseButton.Text = "Next"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'AxisExtendFrm2
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1515, 1516)
        Me.Controls.Add(Me.FormBackPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AxisExtendFrm2"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "X Axis"
        Me.FormBackPanel.ResumeLayout(False)
        Me.BlueBorderPanel.ResumeLayout(False)
        Me.InnerPanel.ResumeLayout(False)
        Me.FramePanel.ResumeLayout(False)
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanel.PerformLayout()
        CType(Me.ExtendSpinFour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ExtendSpinThree, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ExtendSpinTwo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ExtendSpinOne, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ButtonPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents BlueBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents InnerPanel As GALVITRO2.PanelNC
    Friend WithEvents FramePanel As GALVITRO2.PanelNC
    Friend WithEvents ButtonPanel As GALVITRO2.PanelNC
    Friend WithEvents ApplyButton As GALVITRO2.ButtonNC
    Friend WithEvents CloseButton As GALVITRO2.ButtonNC
    Friend WithEvents ExtendCheckOne As GALVITRO2.CheckBoxNC
    Friend WithEvents ExtendCheckTwo As GALVITRO2.CheckBoxNC
    Friend WithEvents ExtendSpinOne As GALVITRO2.SpinBoxNC
    Friend WithEvents ExtendSpinTwo As GALVITRO2.SpinBoxNC
    Friend WithEvents ExtendCheckThree As GALVITRO2.CheckBoxNC
    Friend WithEvents ExtendCheckFour As GALVITRO2.CheckBoxNC
    Friend WithEvents ExtendSpinThree As GALVITRO2.SpinBoxNC
    Friend WithEvents ExtendSpinFour As GALVITRO2.SpinBoxNC
    Friend WithEvents MainPanel As GALVITRO2.PanelNC
    Friend WithEvents LineContainer As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents ChartLine01 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine02 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents PlaceholderLabel As GALVITRO2.LabelNC
    Friend WithEvents ChartLine03 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine04 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine05 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine06 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine07 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine08 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine09 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine10 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine11 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine12 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine13 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine14 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine15 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine16 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine17 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine18 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine19 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine20 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine21 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine22 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine23 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine24 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine25 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine26 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine27 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine28 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine29 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine30 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine31 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine32 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine33 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine34 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine35 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine36 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine37 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine38 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine39 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine40 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine41 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine42 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine43 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine44 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine45 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine46 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine47 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine48 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine49 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine50 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine51 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine52 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine53 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine54 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine55 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine56 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine57 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine58 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine59 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine60 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine61 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine62 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine63 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine64 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine65 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine66 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine67 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine68 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine69 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine70 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine71 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine72 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine73 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine74 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine75 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine76 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine77 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine78 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine79 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine80 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine81 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine82 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine83 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine84 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine85 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine86 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine87 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine88 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine89 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine90 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine91 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine92 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine93 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine94 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine95 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine96 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine97 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine98 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine99 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine100 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine101 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine102 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine103 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine104 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine105 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine106 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine107 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ChartLine108 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents CaptionOne As GALVITRO2.LabelNC
    Friend WithEvents CaptionTwo As GALVITRO2.LabelNC
    Friend WithEvents CaptionThree As GALVITRO2.LabelNC
    Friend WithEvents CaptionFour As GALVITRO2.LabelNC
    Friend WithEvents CaptionFive As GALVITRO2.LabelNC
    Friend WithEvents CaptionSix As GALVITRO2.LabelNC
    Friend WithEvents CaptionSeven As GALVITRO2.LabelNC
    Friend WithEvents CaptionEight As GALVITRO2.LabelNC
    Friend WithEvents CaptionTitle As GALVITRO2.LabelNC
End Class
