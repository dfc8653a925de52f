<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BorderHistoFrm2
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
        Me.PanelFormBack1 = New GALVITRO2.PanelFormBack()
        Me.PanelBlueBorder1 = New GALVITRO2.PanelBlueBorder()
        Me.PanelNC1 = New GALVITRO2.PanelNC()
        Me.PanelNC2 = New GALVITRO2.PanelNC()
        Me.PanelNC4 = New GALVITRO2.PanelNC()
        Me.CheckBoxNC_Ghost = New GALVITRO2.CheckBoxNC()
        Me.HeadingUnderline2 = New GALVITRO2.HeadingUnderline()
        Me.PanelNC3 = New GALVITRO2.PanelNC()
        Me.SpinBoxNC_Rotate = New GALVITRO2.SpinBoxNC()
        Me.LabelNC8 = New GALVITRO2.LabelNC()
        Me.SpinBoxNC_Depth = New GALVITRO2.SpinBoxNC()
        Me.LabelNC9 = New GALVITRO2.LabelNC()
        Me.PanelNC9 = New GALVITRO2.PanelNC()
        Me.SplitButton2 = New GALVITRO2.SplitButton()
        Me.LabelNC10 = New GALVITRO2.LabelNC()
        Me.CheckBoxNC5 = New GALVITRO2.CheckBoxNC()
        Me.PanelNC5 = New GALVITRO2.PanelNC()
        Me.SplitButton3 = New GALVITRO2.SplitButton()
        Me.LabelNC11 = New GALVITRO2.LabelNC()
        Me.SpinBoxNC_Depth2 = New GALVITRO2.SpinBoxNC()
        Me.CheckBoxNC6 = New GALVITRO2.CheckBoxNC()
        Me.SplitButton_PlotFill = New GALVITRO2.SplitButton()
        Me.CheckBoxNC_Outline = New GALVITRO2.CheckBoxNC()
        Me.SpinBoxNC_BorderWidth = New GALVITRO2.SpinBoxNC()
        Me.HeadingUnderline3 = New GALVITRO2.HeadingUnderline()
        Me.LabelNC14 = New GALVITRO2.LabelNC()
        Me.PanelNC6 = New GALVITRO2.PanelNC()
        Me.ButtonNC5 = New GALVITRO2.ButtonNC()
        Me.ButtonNC6 = New GALVITRO2.ButtonNC()
        Me.ComboBoxNC4 = New GALVITRO2.ComboBoxNC()
        Me.PanelNC7 = New GALVITRO2.PanelNC()
        Me.SplitButton_BorderFill = New GALVITRO2.SplitButton()
        Me.LabelNC15 = New GALVITRO2.LabelNC()
        Me.SpinBoxNC_Depth3 = New GALVITRO2.SpinBoxNC()
        Me.Label2 = New GALVITRO2.LabelNC()
        Me.PanelNC8 = New GALVITRO2.PanelNC()
        Me.LabelNC18 = New GALVITRO2.LabelNC()
        Me.HeadingUnderline4 = New GALVITRO2.HeadingUnderline()
        Me.ComboBoxNC_TextStyle = New GALVITRO2.ComboBoxNC()
        Me.LabelNC1 = New GALVITRO2.LabelNC()
        Me.ComboBoxNC_Alpha = New GALVITRO2.ComboBoxNC()
        Me.ComboBoxNC_Numeric = New GALVITRO2.ComboBoxNC()
        Me.CheckBoxNC_Log = New GALVITRO2.CheckBoxNC()
        Me.LabelNC_Log = New GALVITRO2.LabelNC()
        Me.CheckBoxNC2 = New GALVITRO2.CheckBoxNC()
        Me.CheckBoxNC_Discrete = New GALVITRO2.CheckBoxNC()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.PanelBlueBorder2 = New GALVITRO2.PanelBlueBorder()
        Me.PanelNC10 = New GALVITRO2.PanelNC()
        Me.RichTextBox_Notes = New System.Windows.Forms.RichTextBox()
        Me.PanelFormBack1.SuspendLayout()
        Me.PanelBlueBorder1.SuspendLayout()
        Me.PanelNC1.SuspendLayout()
        Me.PanelNC2.SuspendLayout()
        Me.PanelNC4.SuspendLayout()
        Me.PanelNC3.SuspendLayout()
        CType(Me.SpinBoxNC_Rotate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNC_Depth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNC9.SuspendLayout()
        Me.PanelNC5.SuspendLayout()
        CType(Me.SpinBoxNC_Depth2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinBoxNC_BorderWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNC6.SuspendLayout()
        Me.PanelNC7.SuspendLayout()
        CType(Me.SpinBoxNC_Depth3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelNC8.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.PanelBlueBorder2.SuspendLayout()
        Me.PanelNC10.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelFormBack1
        '
        Me.PanelFormBack1.Controls.Add(Me.SplitContainer2)
        Me.PanelFormBack1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelFormBack1.Name = "PanelFormBack1"
        Me.PanelFormBack1.Padding = New System.Windows.Forms.Padding(10)
        Me.PanelFormBack1.Size = New System.Drawing.Size(719, 846)
        Me.PanelFormBack1.TabIndex = 0
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.PanelNC2)
        Me.SplitContainer2.Panel1.Controls.Add(Me.CheckBoxNC_Ghost)
        Me.SplitContainer2.Panel1.Controls.Add(Me.HeadingUnderline2)
        Me.SplitContainer2.Panel1.Controls.Add(Me.SpinBoxNC_Rotate)
        Me.SplitContainer2.Panel1.Controls.Add(Me.LabelNC8)
        Me.SplitContainer2.Panel1.Controls.Add(Me.SpinBoxNC_Depth)
        Me.SplitContainer2.Panel1.Controls.Add(Me.LabelNC9)
        Me.SplitContainer2.Panel1.Controls.Add(Me.SplitButton2)
        Me.SplitContainer2.Panel1.Controls.Add(Me.LabelNC10)
        Me.SplitContainer2.Panel1.Controls.Add(Me.CheckBoxNC5)
        Me.SplitContainer2.Panel1.Controls.Add(Me.SplitButton3)
        Me.SplitContainer2.Panel1.Controls.Add(Me.LabelNC11)
        Me.SplitContainer2.Panel1.Controls.Add(Me.SpinBoxNC_Depth2)
        Me.SplitContainer2.Panel1.Controls.Add(Me.CheckBoxNC6)
        Me.SplitContainer2.Panel1.Controls.Add(Me.SplitButton_PlotFill)
        Me.SplitContainer2.Panel1.Controls.Add(Me.CheckBoxNC_Outline)
        Me.SplitContainer2.Panel1.Controls.Add(Me.SpinBoxNC_BorderWidth)
        Me.SplitContainer2.Panel1.Controls.Add(Me.HeadingUnderline3)
        Me.SplitContainer2.Panel1.Controls.Add(Me.LabelNC14)
        Me.SplitContainer2.Panel1.Controls.Add(Me.ButtonNC5)
        Me.SplitContainer2.Panel1.Controls.Add(Me.ButtonNC6)
        Me.SplitContainer2.Panel1.Controls.Add(Me.ComboBoxNC4)
        Me.SplitContainer2.Panel1.Controls.Add(Me.SplitButton_BorderFill)
        Me.SplitContainer2.Panel1.Controls.Add(Me.LabelNC15)
        Me.SplitContainer2.Panel1.Controls.Add(Me.SpinBoxNC_Depth3)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainer2.Panel1.Controls.Add(Me.LabelNC18)
        Me.SplitContainer2.Panel1.Controls.Add(Me.HeadingUnderline4)
        Me.SplitContainer2.Panel1.Controls.Add(Me.ComboBoxNC_TextStyle)
        Me.SplitContainer2.Panel1.Controls.Add(Me.LabelNC1)
        Me.SplitContainer2.Panel1.Controls.Add(Me.ComboBoxNC_Alpha)
        Me.SplitContainer2.Panel1.Controls.Add(Me.ComboBoxNC_Numeric)
        Me.SplitContainer2.Panel1.Controls.Add(Me.CheckBoxNC_Log)
        Me.SplitContainer2.Panel1.Controls.Add(Me.LabelNC_Log)
        Me.SplitContainer2.Panel1.Controls.Add(Me.CheckBoxNC2)
        Me.SplitContainer2.Panel1.Controls.Add(Me.CheckBoxNC_Discrete)
        Me.SplitContainer2.Panel1.Controls.Add(Me.RichTextBox_Notes)
        Me.SplitContainer2.Panel2.Controls.Add(Me.PanelBlueBorder2)
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.SplitterDistance = 554
        Me.SplitContainer2.Size = New System.Drawing.Size(719, 846)
        Me.SplitContainer2.TabIndex = 0
        '
        'PanelNC2
        '
        Me.PanelNC2.Controls.Add(Me.PanelNC1)
        Me.PanelNC2.Location = New System.Drawing.Point(10, 100)
        Me.PanelNC2.Name = "PanelNC2"
        Me.PanelNC2.Size = New System.Drawing.Size(100, 334)
        Me.PanelNC2.TabIndex = 0
        '
        'PanelNC1
        '
        Me.PanelNC1.Controls.Add(Me.PanelNC4)
        Me.PanelNC1.Controls.Add(Me.PanelNC3)
        Me.PanelNC1.Controls.Add(Me.PanelNC9)
        Me.PanelNC1.Controls.Add(Me.PanelNC5)
        Me.PanelNC1.Controls.Add(Me.PanelNC6)
        Me.PanelNC1.Controls.Add(Me.PanelNC7)
        Me.PanelNC1.Controls.Add(Me.PanelNC8)
        Me.PanelNC1.Controls.Add(Me.PanelNC10)
        Me.PanelNC1.Location = New System.Drawing.Point(10, 10)
        Me.PanelNC1.Name = "PanelNC1"
        Me.PanelNC1.Size = New System.Drawing.Size(80, 308)
        Me.PanelNC1.TabIndex = 0
        '
        'PanelNC4
        '
        Me.PanelNC4.Location = New System.Drawing.Point(10, 10)
        Me.PanelNC4.Name = "PanelNC4"
        Me.PanelNC4.Size = New System.Drawing.Size(60, 30)
        Me.PanelNC4.TabIndex = 0
        '
        'PanelNC3
        '
        Me.PanelNC3.Location = New System.Drawing.Point(10, 46)
        Me.PanelNC3.Name = "PanelNC3"
        Me.PanelNC3.Size = New System.Drawing.Size(60, 30)
        Me.PanelNC3.TabIndex = 1
        '
        'PanelNC9
        '
        Me.PanelNC9.Location = New System.Drawing.Point(10, 82)
        Me.PanelNC9.Name = "PanelNC9"
        Me.PanelNC9.Size = New System.Drawing.Size(60, 30)
        Me.PanelNC9.TabIndex = 2
        '
        'PanelNC5
        '
        Me.PanelNC5.Location = New System.Drawing.Point(10, 118)
        Me.PanelNC5.Name = "PanelNC5"
        Me.PanelNC5.Size = New System.Drawing.Size(60, 30)
        Me.PanelNC5.TabIndex = 3
        '
        'PanelNC6
        '
        Me.PanelNC6.Location = New System.Drawing.Point(10, 154)
        Me.PanelNC6.Name = "PanelNC6"
        Me.PanelNC6.Size = New System.Drawing.Size(60, 30)
        Me.PanelNC6.TabIndex = 4
        '
        'PanelNC7
        '
        Me.PanelNC7.Location = New System.Drawing.Point(10, 190)
        Me.PanelNC7.Name = "PanelNC7"
        Me.PanelNC7.Size = New System.Drawing.Size(60, 30)
        Me.PanelNC7.TabIndex = 5
        '
        'PanelNC8
        '
        Me.PanelNC8.Location = New System.Drawing.Point(10, 226)
        Me.PanelNC8.Name = "PanelNC8"
        Me.PanelNC8.Size = New System.Drawing.Size(60, 30)
        Me.PanelNC8.TabIndex = 6
        '
        'PanelNC10
        '
        Me.PanelNC10.Location = New System.Drawing.Point(10, 262)
        Me.PanelNC10.Name = "PanelNC10"
        Me.PanelNC10.Size = New System.Drawing.Size(60, 30)
        Me.PanelNC10.TabIndex = 7
        '
        'CheckBoxNC_Ghost
        '
        Me.CheckBoxNC_Ghost.Location = New System.Drawing.Point(10, 440)
        Me.CheckBoxNC_Ghost.Name = "CheckBoxNC_Ghost"
        Me.CheckBoxNC_Ghost.Size = New System.Drawing.Size(150, 22)
        Me.CheckBoxNC_Ghost.TabIndex = 1
        Me.CheckBoxNC_Ghost.UseVisualStyleBackColor = True
        '
        'HeadingUnderline2
        '
        Me.HeadingUnderline2.Location = New System.Drawing.Point(10, 10)
        Me.HeadingUnderline2.Name = "HeadingUnderline2"
        Me.HeadingUnderline2.Size = New System.Drawing.Size(540, 24)
        Me.HeadingUnderline2.TabIndex = 2
        '
        'SpinBoxNC_Rotate
        '
        Me.SpinBoxNC_Rotate.Location = New System.Drawing.Point(166, 440)
        Me.SpinBoxNC_Rotate.Name = "SpinBoxNC_Rotate"
        Me.SpinBoxNC_Rotate.Size = New System.Drawing.Size(70, 22)
        Me.SpinBoxNC_Rotate.TabIndex = 3
        '
        'LabelNC8
        '
        Me.LabelNC8.Location = New System.Drawing.Point(10, 468)
        Me.LabelNC8.Name = "LabelNC8"
        Me.LabelNC8.Size = New System.Drawing.Size(110, 20)
        Me.LabelNC8.TabIndex = 4
        '
        'SpinBoxNC_Depth
        '
        Me.SpinBoxNC_Depth.Location = New System.Drawing.Point(474, 494)
        Me.SpinBoxNC_Depth.Name = "SpinBoxNC_Depth"
        Me.SpinBoxNC_Depth.Size = New System.Drawing.Size(70, 22)
        Me.SpinBoxNC_Depth.TabIndex = 5
        '
        'LabelNC9
        '
        Me.LabelNC9.Location = New System.Drawing.Point(126, 468)
        Me.LabelNC9.Name = "LabelNC9"
        Me.LabelNC9.Size = New System.Drawing.Size(110, 20)
        Me.LabelNC9.TabIndex = 6
        '
        'SplitButton2
        '
        Me.SplitButton2.AnimationSpeed = 0
        Me.SplitButton2.Location = New System.Drawing.Point(162, 522)
        Me.SplitButton2.Name = "SplitButton2"
        Me.SplitButton2.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton2.TabIndex = 7
        Me.SplitButton2.UseVisualStyleBackColor = True
        '
        'LabelNC10
        '
        Me.LabelNC10.Location = New System.Drawing.Point(242, 468)
        Me.LabelNC10.Name = "LabelNC10"
        Me.LabelNC10.Size = New System.Drawing.Size(110, 20)
        Me.LabelNC10.TabIndex = 8
        '
        'CheckBoxNC5
        '
        Me.CheckBoxNC5.Location = New System.Drawing.Point(354, 522)
        Me.CheckBoxNC5.Name = "CheckBoxNC5"
        Me.CheckBoxNC5.Size = New System.Drawing.Size(150, 22)
        Me.CheckBoxNC5.TabIndex = 9
        Me.CheckBoxNC5.UseVisualStyleBackColor = True
        '
        'SplitButton3
        '
        Me.SplitButton3.AnimationSpeed = 0
        Me.SplitButton3.Location = New System.Drawing.Point(258, 522)
        Me.SplitButton3.Name = "SplitButton3"
        Me.SplitButton3.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton3.TabIndex = 10
        Me.SplitButton3.UseVisualStyleBackColor = True
        '
        'LabelNC11
        '
        Me.LabelNC11.Location = New System.Drawing.Point(358, 468)
        Me.LabelNC11.Name = "LabelNC11"
        Me.LabelNC11.Size = New System.Drawing.Size(110, 20)
        Me.LabelNC11.TabIndex = 11
        '
        'SpinBoxNC_Depth2
        '
        Me.SpinBoxNC_Depth2.Location = New System.Drawing.Point(10, 522)
        Me.SpinBoxNC_Depth2.Name = "SpinBoxNC_Depth2"
        Me.SpinBoxNC_Depth2.Size = New System.Drawing.Size(70, 22)
        Me.SpinBoxNC_Depth2.TabIndex = 12
        '
        'CheckBoxNC6
        '
        Me.CheckBoxNC6.Location = New System.Drawing.Point(10, 554)
        Me.CheckBoxNC6.Name = "CheckBoxNC6"
        Me.CheckBoxNC6.Size = New System.Drawing.Size(150, 22)
        Me.CheckBoxNC6.TabIndex = 13
        Me.CheckBoxNC6.UseVisualStyleBackColor = True
        '
        'SplitButton_PlotFill
        '
        Me.SplitButton_PlotFill.AnimationSpeed = 0
        Me.SplitButton_PlotFill.Location = New System.Drawing.Point(322, 554)
        Me.SplitButton_PlotFill.Name = "SplitButton_PlotFill"
        Me.SplitButton_PlotFill.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton_PlotFill.TabIndex = 14
        Me.SplitButton_PlotFill.UseVisualStyleBackColor = True
        '
        'CheckBoxNC_Outline
        '
        Me.CheckBoxNC_Outline.Location = New System.Drawing.Point(10, 586)
        Me.CheckBoxNC_Outline.Name = "CheckBoxNC_Outline"
        Me.CheckBoxNC_Outline.Size = New System.Drawing.Size(150, 22)
        Me.CheckBoxNC_Outline.TabIndex = 15
        Me.CheckBoxNC_Outline.UseVisualStyleBackColor = True
        '
        'SpinBoxNC_BorderWidth
        '
        Me.SpinBoxNC_BorderWidth.Location = New System.Drawing.Point(166, 586)
        Me.SpinBoxNC_BorderWidth.Name = "SpinBoxNC_BorderWidth"
        Me.SpinBoxNC_BorderWidth.Size = New System.Drawing.Size(70, 22)
        Me.SpinBoxNC_BorderWidth.TabIndex = 16
        '
        'HeadingUnderline3
        '
        Me.HeadingUnderline3.Location = New System.Drawing.Point(10, 40)
        Me.HeadingUnderline3.Name = "HeadingUnderline3"
        Me.HeadingUnderline3.Size = New System.Drawing.Size(540, 24)
        Me.HeadingUnderline3.TabIndex = 17
        '
        'LabelNC14
        '
        Me.LabelNC14.Location = New System.Drawing.Point(10, 494)
        Me.LabelNC14.Name = "LabelNC14"
        Me.LabelNC14.Size = New System.Drawing.Size(110, 20)
        Me.LabelNC14.TabIndex = 18
        '
        'ButtonNC5
        '
        Me.ButtonNC5.Location = New System.Drawing.Point(242, 586)
        Me.ButtonNC5.Name = "ButtonNC5"
        Me.ButtonNC5.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNC5.TabIndex = 19
        Me.ButtonNC5.UseVisualStyleBackColor = True
        '
        'ButtonNC6
        '
        Me.ButtonNC6.Location = New System.Drawing.Point(338, 586)
        Me.ButtonNC6.Name = "ButtonNC6"
        Me.ButtonNC6.Size = New System.Drawing.Size(90, 26)
        Me.ButtonNC6.TabIndex = 20
        Me.ButtonNC6.UseVisualStyleBackColor = True
        '
        'ComboBoxNC4
        '
        Me.ComboBoxNC4.FormattingEnabled = True
        Me.ComboBoxNC4.Location = New System.Drawing.Point(10, 618)
        Me.ComboBoxNC4.Name = "ComboBoxNC4"
        Me.ComboBoxNC4.Size = New System.Drawing.Size(150, 22)
        Me.ComboBoxNC4.TabIndex = 21
        '
        'SplitButton_BorderFill
        '
        Me.SplitButton_BorderFill.AnimationSpeed = 0
        Me.SplitButton_BorderFill.Location = New System.Drawing.Point(166, 618)
        Me.SplitButton_BorderFill.Name = "SplitButton_BorderFill"
        Me.SplitButton_BorderFill.Size = New System.Drawing.Size(90, 26)
        Me.SplitButton_BorderFill.TabIndex = 22
        Me.SplitButton_BorderFill.UseVisualStyleBackColor = True
        '
        'LabelNC15
        '
        Me.LabelNC15.Location = New System.Drawing.Point(126, 494)
        Me.LabelNC15.Name = "LabelNC15"
        Me.LabelNC15.Size = New System.Drawing.Size(110, 20)
        Me.LabelNC15.TabIndex = 23
        '
        'SpinBoxNC_Depth3
        '
        Me.SpinBoxNC_Depth3.Location = New System.Drawing.Point(86, 522)
        Me.SpinBoxNC_Depth3.Name = "SpinBoxNC_Depth3"
        Me.SpinBoxNC_Depth3.Size = New System.Drawing.Size(70, 22)
        Me.SpinBoxNC_Depth3.TabIndex = 24
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 650)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.TabIndex = 25
        '
        'LabelNC18
        '
        Me.LabelNC18.Location = New System.Drawing.Point(242, 494)
        Me.LabelNC18.Name = "LabelNC18"
        Me.LabelNC18.Size = New System.Drawing.Size(110, 20)
        Me.LabelNC18.TabIndex = 26
        '
        'HeadingUnderline4
        '
        Me.HeadingUnderline4.Location = New System.Drawing.Point(10, 70)
        Me.HeadingUnderline4.Name = "HeadingUnderline4"
        Me.HeadingUnderline4.Size = New System.Drawing.Size(540, 24)
        Me.HeadingUnderline4.TabIndex = 27
        '
        'ComboBoxNC_TextStyle
        '
        Me.ComboBoxNC_TextStyle.FormattingEnabled = True
        Me.ComboBoxNC_TextStyle.Location = New System.Drawing.Point(126, 650)
        Me.ComboBoxNC_TextStyle.Name = "ComboBoxNC_TextStyle"
        Me.ComboBoxNC_TextStyle.Size = New System.Drawing.Size(150, 22)
        Me.ComboBoxNC_TextStyle.TabIndex = 28
        '
        'LabelNC1
        '
        Me.LabelNC1.Location = New System.Drawing.Point(358, 494)
        Me.LabelNC1.Name = "LabelNC1"
        Me.LabelNC1.Size = New System.Drawing.Size(110, 20)
        Me.LabelNC1.TabIndex = 29
        '
        'ComboBoxNC_Alpha
        '
        Me.ComboBoxNC_Alpha.FormattingEnabled = True
        Me.ComboBoxNC_Alpha.Location = New System.Drawing.Point(282, 650)
        Me.ComboBoxNC_Alpha.Name = "ComboBoxNC_Alpha"
        Me.ComboBoxNC_Alpha.Size = New System.Drawing.Size(150, 22)
        Me.ComboBoxNC_Alpha.TabIndex = 30
        '
        'ComboBoxNC_Numeric
        '
        Me.ComboBoxNC_Numeric.FormattingEnabled = True
        Me.ComboBoxNC_Numeric.Location = New System.Drawing.Point(10, 678)
        Me.ComboBoxNC_Numeric.Name = "ComboBoxNC_Numeric"
        Me.ComboBoxNC_Numeric.Size = New System.Drawing.Size(150, 22)
        Me.ComboBoxNC_Numeric.TabIndex = 31
        '
        'CheckBoxNC_Log
        '
        Me.CheckBoxNC_Log.Location = New System.Drawing.Point(166, 678)
        Me.CheckBoxNC_Log.Name = "CheckBoxNC_Log"
        Me.CheckBoxNC_Log.Size = New System.Drawing.Size(150, 22)
        Me.CheckBoxNC_Log.TabIndex = 32
        Me.CheckBoxNC_Log.UseVisualStyleBackColor = True
        '
        'LabelNC_Log
        '
        Me.LabelNC_Log.Location = New System.Drawing.Point(10, 706)
        Me.LabelNC_Log.Name = "LabelNC_Log"
        Me.LabelNC_Log.Size = New System.Drawing.Size(110, 20)
        Me.LabelNC_Log.TabIndex = 33
        '
        'CheckBoxNC2
        '
        Me.CheckBoxNC2.Location = New System.Drawing.Point(166, 554)
        Me.CheckBoxNC2.Name = "CheckBoxNC2"
        Me.CheckBoxNC2.Size = New System.Drawing.Size(150, 22)
        Me.CheckBoxNC2.TabIndex = 34
        Me.CheckBoxNC2.UseVisualStyleBackColor = True
        '
        'CheckBoxNC_Discrete
        '
        Me.CheckBoxNC_Discrete.Location = New System.Drawing.Point(126, 706)
        Me.CheckBoxNC_Discrete.Name = "CheckBoxNC_Discrete"
        Me.CheckBoxNC_Discrete.Size = New System.Drawing.Size(150, 22)
        Me.CheckBoxNC_Discrete.TabIndex = 35
        Me.CheckBoxNC_Discrete.UseVisualStyleBackColor = True
        '
        'RichTextBox_Notes
        '
        Me.RichTextBox_Notes.Location = New System.Drawing.Point(10, 734)
        Me.RichTextBox_Notes.Name = "RichTextBox_Notes"
        Me.RichTextBox_Notes.Size = New System.Drawing.Size(300, 80)
        Me.RichTextBox_Notes.TabIndex = 36
        '
        'PanelBlueBorder2
        '
        Me.PanelBlueBorder2.Controls.Add(Me.PanelBlueBorder1)
        Me.PanelBlueBorder2.Location = New System.Drawing.Point(10, 10)
        Me.PanelBlueBorder2.Name = "PanelBlueBorder2"
        Me.PanelBlueBorder2.Padding = New System.Windows.Forms.Padding(1)
        Me.PanelBlueBorder2.Size = New System.Drawing.Size(80, 56)
        Me.PanelBlueBorder2.TabIndex = 0
        '
        'PanelBlueBorder1
        '
        Me.PanelBlueBorder1.Location = New System.Drawing.Point(10, 10)
        Me.PanelBlueBorder1.Name = "PanelBlueBorder1"
        Me.PanelBlueBorder1.Padding = New System.Windows.Forms.Padding(1)
        Me.PanelBlueBorder1.Size = New System.Drawing.Size(60, 30)
        Me.PanelBlueBorder1.TabIndex = 0
        '
        'BorderHistoFrm2
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(719, 846)
        Me.Controls.Add(Me.PanelFormBack1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BorderHistoFrm2"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.PanelNC10.ResumeLayout(False)
        Me.PanelBlueBorder2.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.PanelNC8.ResumeLayout(False)
        CType(Me.SpinBoxNC_Depth3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNC7.ResumeLayout(False)
        Me.PanelNC6.ResumeLayout(False)
        CType(Me.SpinBoxNC_BorderWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNC_Depth2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNC5.ResumeLayout(False)
        Me.PanelNC9.ResumeLayout(False)
        CType(Me.SpinBoxNC_Depth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinBoxNC_Rotate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelNC3.ResumeLayout(False)
        Me.PanelNC4.ResumeLayout(False)
        Me.PanelNC2.ResumeLayout(False)
        Me.PanelNC1.ResumeLayout(False)
        Me.PanelBlueBorder1.ResumeLayout(False)
        Me.PanelFormBack1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents PanelFormBack1 As GALVITRO2.PanelFormBack
    Friend WithEvents PanelBlueBorder1 As GALVITRO2.PanelBlueBorder
    Friend WithEvents PanelNC1 As GALVITRO2.PanelNC
    Friend WithEvents PanelNC2 As GALVITRO2.PanelNC
    Friend WithEvents PanelNC4 As GALVITRO2.PanelNC

    Friend WithEvents CheckBoxNC_Ghost As GALVITRO2.CheckBoxNC
    Friend WithEvents HeadingUnderline2 As GALVITRO2.HeadingUnderline
    Friend WithEvents PanelNC3 As GALVITRO2.PanelNC
    Friend WithEvents SpinBoxNC_Rotate As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelNC8 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNC_Depth As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelNC9 As GALVITRO2.LabelNC
    Friend WithEvents PanelNC9 As GALVITRO2.PanelNC
    Friend WithEvents SplitButton2 As GALVITRO2.SplitButton
    Friend WithEvents LabelNC10 As GALVITRO2.LabelNC
    Friend WithEvents CheckBoxNC5 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNC5 As GALVITRO2.PanelNC
    Friend WithEvents SplitButton3 As GALVITRO2.SplitButton
    Friend WithEvents LabelNC11 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNC_Depth2 As GALVITRO2.SpinBoxNC
    Friend WithEvents CheckBoxNC6 As GALVITRO2.CheckBoxNC
    Friend WithEvents SplitButton_PlotFill As GALVITRO2.SplitButton
    Friend WithEvents CheckBoxNC_Outline As GALVITRO2.CheckBoxNC
    Friend WithEvents SpinBoxNC_BorderWidth As GALVITRO2.SpinBoxNC
    Friend WithEvents HeadingUnderline3 As GALVITRO2.HeadingUnderline
    Friend WithEvents LabelNC14 As GALVITRO2.LabelNC
    Friend WithEvents PanelNC6 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNC5 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNC6 As GALVITRO2.ButtonNC
    Friend WithEvents ComboBoxNC4 As GALVITRO2.ComboBoxNC
    Friend WithEvents PanelNC7 As GALVITRO2.PanelNC
    Friend WithEvents SplitButton_BorderFill As GALVITRO2.SplitButton
    Friend WithEvents LabelNC15 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNC_Depth3 As GALVITRO2.SpinBoxNC
    Friend WithEvents Label2 As GALVITRO2.LabelNC
    Friend WithEvents PanelNC8 As GALVITRO2.PanelNC
    Friend WithEvents LabelNC18 As GALVITRO2.LabelNC
    Friend WithEvents HeadingUnderline4 As GALVITRO2.HeadingUnderline
    Friend WithEvents ComboBoxNC_TextStyle As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNC1 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxNC_Alpha As GALVITRO2.ComboBoxNC
    Friend WithEvents ComboBoxNC_Numeric As GALVITRO2.ComboBoxNC
    Friend WithEvents CheckBoxNC_Log As GALVITRO2.CheckBoxNC
    Friend WithEvents LabelNC_Log As GALVITRO2.LabelNC
    Friend WithEvents CheckBoxNC2 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNC_Discrete As GALVITRO2.CheckBoxNC
    Friend WithEvents SplitContainer2 As Global.System.Windows.Forms.SplitContainer
    Friend WithEvents PanelBlueBorder2 As GALVITRO2.PanelBlueBorder
    Friend WithEvents PanelNC10 As GALVITRO2.PanelNC
    Friend WithEvents RichTextBox_Notes As System.Windows.Forms.RichTextBox
End Class
