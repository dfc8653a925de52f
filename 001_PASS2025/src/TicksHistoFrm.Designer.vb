<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TicksHistoFrm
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
        Me.FormBackPanel2 = New GALVITRO2.PanelFormBack()
        Me.ContentSplitter2 = New System.Windows.Forms.SplitContainer()
        Me.AccentBorderPanel2 = New GALVITRO2.PanelBlueBorder()
        Me.HeaderPanel2 = New GALVITRO2.PanelNC()
        Me.SummaryPanel2 = New GALVITRO2.PanelNC()
        Me.DetailPanel2 = New GALVITRO2.PanelNC()
        Me.IncludeCheckBox2 = New GALVITRO2.CheckBoxNC()
        Me.TickCountSpinBox2 = New GALVITRO2.SpinBoxNC()
        Me.TitleTextBox2 = New GALVITRO2.TextBoxNC()
        Me.SectionUnderline2 = New GALVITRO2.HeadingUnderline()
        Me.ModeRadioButton2 = New GALVITRO2.RadioButtonNC()
        Me.ScaleRadioButton2 = New GALVITRO2.RadioButtonNC()
        Me.RangeRadioButton2 = New GALVITRO2.RadioButtonNC()
        Me.OptionsPanel2 = New GALVITRO2.PanelNC()
        Me.ButtonsPanel2 = New GALVITRO2.PanelNC()
        Me.MinLabel2 = New GALVITRO2.LabelNC()
        Me.MaxLabel2 = New GALVITRO2.LabelNC()
        Me.MinTextBox2 = New GALVITRO2.TextBoxNC()
        Me.MaxTextBox2 = New GALVITRO2.TextBoxNC()
        Me.UnitComboBox2 = New GALVITRO2.ComboBoxNC()
        Me.BinSpinBox2 = New GALVITRO2.SpinBoxNC()
        Me.ColorComboBox2 = New GALVITRO2.ComboBoxNC()
        Me.LabelTextBox2 = New GALVITRO2.TextBoxNC()
        Me.SecondUnderline2 = New GALVITRO2.HeadingUnderline()
        Me.LinearRadioButton2 = New GALVITRO2.RadioButtonNC()
        Me.LogRadioButton2 = New GALVITRO2.RadioButtonNC()
        Me.AutoRadioButton2 = New GALVITRO2.RadioButtonNC()
        Me.ManualRadioButton2 = New GALVITRO2.RadioButtonNC()
        Me.AccentFramePanel2 = New GALVITRO2.PanelBlueBorder()
        Me.PreviewPanel2 = New GALVITRO2.PanelNC()
        Me.ApplyButton2 = New GALVITRO2.ButtonNC()
        Me.ResetButton2 = New GALVITRO2.ButtonNC()
        Me.ShowRadioButton2 = New GALVITRO2.RadioButtonNC()
        Me.LegendPanel2 = New GALVITRO2.PanelNC()
        Me.StepSpinBox2 = New GALVITRO2.SpinBoxNC()
        Me.FirstRadioButton2 = New GALVITRO2.RadioButtonNC()
        Me.SecondRadioButton2 = New GALVITRO2.RadioButtonNC()
        Me.StepLabel2 = New GALVITRO2.LabelNC()
        Me.FooterPanel2 = New GALVITRO2.PanelNC()
        Me.OffsetSpinBox2 = New GALVITRO2.SpinBoxNC()
        Me.HistogramRadioButton2 = New GALVITRO2.RadioButtonNC()
        Me.CurveRadioButton2 = New GALVITRO2.RadioButtonNC()
        Me.OffsetLabel2 = New GALVITRO2.LabelNC()
        Me.CumulativeRadioButton2 = New GALVITRO2.RadioButtonNC()
        Me.NotesPanel2 = New GALVITRO2.PanelNC()
        Me.RichTextBox_Notes = New System.Windows.Forms.RichTextBox()
        Me.FormBackPanel2.SuspendLayout()
        CType(Me.ContentSplitter2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContentSplitter2.Panel1.SuspendLayout()
        Me.ContentSplitter2.Panel2.SuspendLayout()
        Me.ContentSplitter2.SuspendLayout()
        Me.AccentBorderPanel2.SuspendLayout()
        Me.HeaderPanel2.SuspendLayout()
        Me.SummaryPanel2.SuspendLayout()
        Me.DetailPanel2.SuspendLayout()
        CType(Me.TickCountSpinBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OptionsPanel2.SuspendLayout()
        Me.ButtonsPanel2.SuspendLayout()
        CType(Me.BinSpinBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AccentFramePanel2.SuspendLayout()
        Me.PreviewPanel2.SuspendLayout()
        Me.LegendPanel2.SuspendLayout()
        CType(Me.StepSpinBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FooterPanel2.SuspendLayout()
        CType(Me.OffsetSpinBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NotesPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormBackPanel2
        '
        Me.FormBackPanel2.Controls.Add(Me.ButtonsPanel2)
        Me.FormBackPanel2.Controls.Add(Me.ContentSplitter2)
        Me.FormBackPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FormBackPanel2.Name = "FormBackPanel2"
        Me.FormBackPanel2.Padding = New System.Windows.Forms.Padding(10)
        Me.FormBackPanel2.Size = New System.Drawing.Size(963, 590)
        Me.FormBackPanel2.TabIndex = 0
        '
        'ButtonsPanel2
        '
        Me.ButtonsPanel2.Controls.Add(Me.ApplyButton2)
        Me.ButtonsPanel2.Controls.Add(Me.ResetButton2)
        Me.ButtonsPanel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ButtonsPanel2.Name = "ButtonsPanel2"
        Me.ButtonsPanel2.Size = New System.Drawing.Size(943, 44)
        Me.ButtonsPanel2.TabIndex = 0
        '
        'ApplyButton2
        '
        Me.ApplyButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ApplyButton2.Location = New System.Drawing.Point(757, 9)
        Me.ApplyButton2.Name = "ApplyButton2"
        Me.ApplyButton2.Size = New System.Drawing.Size(90, 26)
        Me.ApplyButton2.TabIndex = 0
        Me.ApplyButton2.UseVisualStyleBackColor = True
        '
        'ResetButton2
        '
        Me.ResetButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ResetButton2.Location = New System.Drawing.Point(853, 9)
        Me.ResetButton2.Name = "ResetButton2"
        Me.ResetButton2.Size = New System.Drawing.Size(90, 26)
        Me.ResetButton2.TabIndex = 1
        Me.ResetButton2.UseVisualStyleBackColor = True
        '
        'ContentSplitter2
        '
        Me.ContentSplitter2.Panel1.Controls.Add(Me.AccentBorderPanel2)
        Me.ContentSplitter2.Panel1.Controls.Add(Me.HeaderPanel2)
        Me.ContentSplitter2.Panel1.Controls.Add(Me.SummaryPanel2)
        Me.ContentSplitter2.Panel1.Controls.Add(Me.DetailPanel2)
        Me.ContentSplitter2.Panel1.Controls.Add(Me.IncludeCheckBox2)
        Me.ContentSplitter2.Panel1.Controls.Add(Me.TickCountSpinBox2)
        Me.ContentSplitter2.Panel1.Controls.Add(Me.TitleTextBox2)
        Me.ContentSplitter2.Panel1.Controls.Add(Me.SectionUnderline2)
        Me.ContentSplitter2.Panel1.Controls.Add(Me.ModeRadioButton2)
        Me.ContentSplitter2.Panel1.Controls.Add(Me.ScaleRadioButton2)
        Me.ContentSplitter2.Panel1.Controls.Add(Me.RangeRadioButton2)
        Me.ContentSplitter2.Panel1.Controls.Add(Me.MinLabel2)
        Me.ContentSplitter2.Panel1.Controls.Add(Me.MaxLabel2)
        Me.ContentSplitter2.Panel1.Controls.Add(Me.MinTextBox2)
        Me.ContentSplitter2.Panel1.Controls.Add(Me.MaxTextBox2)
        Me.ContentSplitter2.Panel1.Controls.Add(Me.UnitComboBox2)
        Me.ContentSplitter2.Panel1.Controls.Add(Me.BinSpinBox2)
        Me.ContentSplitter2.Panel1.Controls.Add(Me.ColorComboBox2)
        Me.ContentSplitter2.Panel1.Controls.Add(Me.LabelTextBox2)
        Me.ContentSplitter2.Panel1.Controls.Add(Me.SecondUnderline2)
        Me.ContentSplitter2.Panel1.Controls.Add(Me.LinearRadioButton2)
        Me.ContentSplitter2.Panel1.Controls.Add(Me.LogRadioButton2)
        Me.ContentSplitter2.Panel1.Controls.Add(Me.AutoRadioButton2)
        Me.ContentSplitter2.Panel1.Controls.Add(Me.ManualRadioButton2)
        Me.ContentSplitter2.Panel1.Controls.Add(Me.ShowRadioButton2)
        Me.ContentSplitter2.Panel1.Controls.Add(Me.StepSpinBox2)
        Me.ContentSplitter2.Panel1.Controls.Add(Me.FirstRadioButton2)
        Me.ContentSplitter2.Panel1.Controls.Add(Me.SecondRadioButton2)
        Me.ContentSplitter2.Panel1.Controls.Add(Me.StepLabel2)
        Me.ContentSplitter2.Panel1.Controls.Add(Me.OffsetSpinBox2)
        Me.ContentSplitter2.Panel1.Controls.Add(Me.HistogramRadioButton2)
        Me.ContentSplitter2.Panel1.Controls.Add(Me.CurveRadioButton2)
        Me.ContentSplitter2.Panel1.Controls.Add(Me.OffsetLabel2)
        Me.ContentSplitter2.Panel1.Controls.Add(Me.CumulativeRadioButton2)
        Me.ContentSplitter2.Panel2.Controls.Add(Me.OptionsPanel2)
        Me.ContentSplitter2.Panel2.Controls.Add(Me.PreviewPanel2)
        Me.ContentSplitter2.Panel2.Controls.Add(Me.LegendPanel2)
        Me.ContentSplitter2.Panel2.Controls.Add(Me.FooterPanel2)
        Me.ContentSplitter2.Panel2.Controls.Add(Me.NotesPanel2)
        Me.ContentSplitter2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentSplitter2.Name = "ContentSplitter2"
        Me.ContentSplitter2.SplitterDistance = 558
        Me.ContentSplitter2.Size = New System.Drawing.Size(963, 590)
        Me.ContentSplitter2.TabIndex = 1
        '
        'AccentBorderPanel2
        '
        Me.AccentBorderPanel2.Controls.Add(Me.AccentFramePanel2)
        Me.AccentBorderPanel2.Location = New System.Drawing.Point(10, 70)
        Me.AccentBorderPanel2.Name = "AccentBorderPanel2"
        Me.AccentBorderPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.AccentBorderPanel2.Size = New System.Drawing.Size(80, 56)
        Me.AccentBorderPanel2.TabIndex = 0
        '
        'AccentFramePanel2
        '
        Me.AccentFramePanel2.Location = New System.Drawing.Point(10, 10)
        Me.AccentFramePanel2.Name = "AccentFramePanel2"
        Me.AccentFramePanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.AccentFramePanel2.Size = New System.Drawing.Size(60, 30)
        Me.AccentFramePanel2.TabIndex = 0
        '
        'HeaderPanel2
        '
        Me.HeaderPanel2.Location = New System.Drawing.Point(10, 132)
        Me.HeaderPanel2.Name = "HeaderPanel2"
        Me.HeaderPanel2.Size = New System.Drawing.Size(60, 30)
        Me.HeaderPanel2.TabIndex = 1
        '
        'SummaryPanel2
        '
        Me.SummaryPanel2.Location = New System.Drawing.Point(10, 168)
        Me.SummaryPanel2.Name = "SummaryPanel2"
        Me.SummaryPanel2.Size = New System.Drawing.Size(60, 30)
        Me.SummaryPanel2.TabIndex = 2
        '
        'DetailPanel2
        '
        Me.DetailPanel2.Location = New System.Drawing.Point(10, 204)
        Me.DetailPanel2.Name = "DetailPanel2"
        Me.DetailPanel2.Size = New System.Drawing.Size(60, 30)
        Me.DetailPanel2.TabIndex = 3
        '
        'IncludeCheckBox2
        '
        Me.IncludeCheckBox2.Location = New System.Drawing.Point(10, 240)
        Me.IncludeCheckBox2.Name = "IncludeCheckBox2"
        Me.IncludeCheckBox2.Size = New System.Drawing.Size(150, 22)
        Me.IncludeCheckBox2.TabIndex = 4
        Me.IncludeCheckBox2.UseVisualStyleBackColor = True
        '
        'TickCountSpinBox2
        '
        Me.TickCountSpinBox2.Location = New System.Drawing.Point(166, 240)
        Me.TickCountSpinBox2.Name = "TickCountSpinBox2"
        Me.TickCountSpinBox2.Size = New System.Drawing.Size(70, 22)
        Me.TickCountSpinBox2.TabIndex = 5
        '
        'TitleTextBox2
        '
        Me.TitleTextBox2.Location = New System.Drawing.Point(242, 240)
        Me.TitleTextBox2.Name = "TitleTextBox2"
        Me.TitleTextBox2.Size = New System.Drawing.Size(150, 22)
        Me.TitleTextBox2.TabIndex = 6
        '
        'SectionUnderline2
        '
        Me.SectionUnderline2.Location = New System.Drawing.Point(10, 10)
        Me.SectionUnderline2.Name = "SectionUnderline2"
        Me.SectionUnderline2.Size = New System.Drawing.Size(540, 24)
        Me.SectionUnderline2.TabIndex = 7
        '
        'ModeRadioButton2
        '
        Me.ModeRadioButton2.Location = New System.Drawing.Point(398, 240)
        Me.ModeRadioButton2.Name = "ModeRadioButton2"
        Me.ModeRadioButton2.Size = New System.Drawing.Size(150, 22)
        Me.ModeRadioButton2.TabIndex = 8
        Me.ModeRadioButton2.UseVisualStyleBackColor = True
        '
        'ScaleRadioButton2
        '
        Me.ScaleRadioButton2.Location = New System.Drawing.Point(10, 268)
        Me.ScaleRadioButton2.Name = "ScaleRadioButton2"
        Me.ScaleRadioButton2.Size = New System.Drawing.Size(150, 22)
        Me.ScaleRadioButton2.TabIndex = 9
        Me.ScaleRadioButton2.UseVisualStyleBackColor = True
        '
        'RangeRadioButton2
        '
        Me.RangeRadioButton2.Location = New System.Drawing.Point(166, 268)
        Me.RangeRadioButton2.Name = "RangeRadioButton2"
        Me.RangeRadioButton2.Size = New System.Drawing.Size(150, 22)
        Me.RangeRadioButton2.TabIndex = 10
        Me.RangeRadioButton2.UseVisualStyleBackColor = True
        '
        'MinLabel2
        '
        Me.MinLabel2.Location = New System.Drawing.Point(10, 296)
        Me.MinLabel2.Name = "MinLabel2"
        Me.MinLabel2.Size = New System.Drawing.Size(110, 20)
        Me.MinLabel2.TabIndex = 11
        '
        'MaxLabel2
        '
        Me.MaxLabel2.Location = New System.Drawing.Point(10, 324)
        Me.MaxLabel2.Name = "MaxLabel2"
        Me.MaxLabel2.Size = New System.Drawing.Size(110, 20)
        Me.MaxLabel2.TabIndex = 12
        '
        'MinTextBox2
        '
        Me.MinTextBox2.Location = New System.Drawing.Point(126, 296)
        Me.MinTextBox2.Name = "MinTextBox2"
        Me.MinTextBox2.Size = New System.Drawing.Size(150, 22)
        Me.MinTextBox2.TabIndex = 13
        '
        'MaxTextBox2
        '
        Me.MaxTextBox2.Location = New System.Drawing.Point(126, 324)
        Me.MaxTextBox2.Name = "MaxTextBox2"
        Me.MaxTextBox2.Size = New System.Drawing.Size(150, 22)
        Me.MaxTextBox2.TabIndex = 14
        '
        'UnitComboBox2
        '
        Me.UnitComboBox2.FormattingEnabled = True
        Me.UnitComboBox2.Location = New System.Drawing.Point(282, 324)
        Me.UnitComboBox2.Name = "UnitComboBox2"
        Me.UnitComboBox2.Size = New System.Drawing.Size(150, 22)
        Me.UnitComboBox2.TabIndex = 15
        '
        'BinSpinBox2
        '
        Me.BinSpinBox2.Location = New System.Drawing.Point(438, 324)
        Me.BinSpinBox2.Name = "BinSpinBox2"
        Me.BinSpinBox2.Size = New System.Drawing.Size(70, 22)
        Me.BinSpinBox2.TabIndex = 16
        '
        'ColorComboBox2
        '
        Me.ColorComboBox2.FormattingEnabled = True
        Me.ColorComboBox2.Location = New System.Drawing.Point(10, 352)
        Me.ColorComboBox2.Name = "ColorComboBox2"
        Me.ColorComboBox2.Size = New System.Drawing.Size(150, 22)
        Me.ColorComboBox2.TabIndex = 17
        '
        'LabelTextBox2
        '
        Me.LabelTextBox2.Location = New System.Drawing.Point(166, 352)
        Me.LabelTextBox2.Name = "LabelTextBox2"
        Me.LabelTextBox2.Size = New System.Drawing.Size(150, 22)
        Me.LabelTextBox2.TabIndex = 18
        '
        'SecondUnderline2
        '
        Me.SecondUnderline2.Location = New System.Drawing.Point(10, 40)
        Me.SecondUnderline2.Name = "SecondUnderline2"
        Me.SecondUnderline2.Size = New System.Drawing.Size(540, 24)
        Me.SecondUnderline2.TabIndex = 19
        '
        'LinearRadioButton2
        '
        Me.LinearRadioButton2.Location = New System.Drawing.Point(322, 352)
        Me.LinearRadioButton2.Name = "LinearRadioButton2"
        Me.LinearRadioButton2.Size = New System.Drawing.Size(150, 22)
        Me.LinearRadioButton2.TabIndex = 20
        Me.LinearRadioButton2.UseVisualStyleBackColor = True
        '
        'LogRadioButton2
        '
        Me.LogRadioButton2.Location = New System.Drawing.Point(10, 380)
        Me.LogRadioButton2.Name = "LogRadioButton2"
        Me.LogRadioButton2.Size = New System.Drawing.Size(150, 22)
        Me.LogRadioButton2.TabIndex = 21
        Me.LogRadioButton2.UseVisualStyleBackColor = True
        '
        'AutoRadioButton2
        '
        Me.AutoRadioButton2.Location = New System.Drawing.Point(166, 380)
        Me.AutoRadioButton2.Name = "AutoRadioButton2"
        Me.AutoRadioButton2.Size = New System.Drawing.Size(150, 22)
        Me.AutoRadioButton2.TabIndex = 22
        Me.AutoRadioButton2.UseVisualStyleBackColor = True
        '
        'ManualRadioButton2
        '
        Me.ManualRadioButton2.Location = New System.Drawing.Point(322, 380)
        Me.ManualRadioButton2.Name = "ManualRadioButton2"
        Me.ManualRadioButton2.Size = New System.Drawing.Size(150, 22)
        Me.ManualRadioButton2.TabIndex = 23
        Me.ManualRadioButton2.UseVisualStyleBackColor = True
        '
        'ShowRadioButton2
        '
        Me.ShowRadioButton2.Location = New System.Drawing.Point(10, 408)
        Me.ShowRadioButton2.Name = "ShowRadioButton2"
        Me.ShowRadioButton2.Size = New System.Drawing.Size(150, 22)
        Me.ShowRadioButton2.TabIndex = 24
        Me.ShowRadioButton2.UseVisualStyleBackColor = True
        '
        'StepSpinBox2
        '
        Me.StepSpinBox2.Location = New System.Drawing.Point(126, 436)
        Me.StepSpinBox2.Name = "StepSpinBox2"
        Me.StepSpinBox2.Size = New System.Drawing.Size(70, 22)
        Me.StepSpinBox2.TabIndex = 25
        '
        'FirstRadioButton2
        '
        Me.FirstRadioButton2.Location = New System.Drawing.Point(202, 436)
        Me.FirstRadioButton2.Name = "FirstRadioButton2"
        Me.FirstRadioButton2.Size = New System.Drawing.Size(150, 22)
        Me.FirstRadioButton2.TabIndex = 26
        Me.FirstRadioButton2.UseVisualStyleBackColor = True
        '
        'SecondRadioButton2
        '
        Me.SecondRadioButton2.Location = New System.Drawing.Point(358, 436)
        Me.SecondRadioButton2.Name = "SecondRadioButton2"
        Me.SecondRadioButton2.Size = New System.Drawing.Size(150, 22)
        Me.SecondRadioButton2.TabIndex = 27
        Me.SecondRadioButton2.UseVisualStyleBackColor = True
        '
        'StepLabel2
        '
        Me.StepLabel2.Location = New System.Drawing.Point(10, 436)
        Me.StepLabel2.Name = "StepLabel2"
        Me.StepLabel2.Size = New System.Drawing.Size(110, 20)
        Me.StepLabel2.TabIndex = 28
        '
        'OffsetSpinBox2
        '
        Me.OffsetSpinBox2.Location = New System.Drawing.Point(126, 464)
        Me.OffsetSpinBox2.Name = "OffsetSpinBox2"
        Me.OffsetSpinBox2.Size = New System.Drawing.Size(70, 22)
        Me.OffsetSpinBox2.TabIndex = 29
        '
        'HistogramRadioButton2
        '
        Me.HistogramRadioButton2.Location = New System.Drawing.Point(202, 464)
        Me.HistogramRadioButton2.Name = "HistogramRadioButton2"
        Me.HistogramRadioButton2.Size = New System.Drawing.Size(150, 22)
        Me.HistogramRadioButton2.TabIndex = 30
        Me.HistogramRadioButton2.UseVisualStyleBackColor = True
        '
        'CurveRadioButton2
        '
        Me.CurveRadioButton2.Location = New System.Drawing.Point(358, 464)
        Me.CurveRadioButton2.Name = "CurveRadioButton2"
        Me.CurveRadioButton2.Size = New System.Drawing.Size(150, 22)
        Me.CurveRadioButton2.TabIndex = 31
        Me.CurveRadioButton2.UseVisualStyleBackColor = True
        '
        'OffsetLabel2
        '
        Me.OffsetLabel2.Location = New System.Drawing.Point(10, 464)
        Me.OffsetLabel2.Name = "OffsetLabel2"
        Me.OffsetLabel2.Size = New System.Drawing.Size(110, 20)
        Me.OffsetLabel2.TabIndex = 32
        '
        'CumulativeRadioButton2
        '
        Me.CumulativeRadioButton2.Location = New System.Drawing.Point(10, 492)
        Me.CumulativeRadioButton2.Name = "CumulativeRadioButton2"
        Me.CumulativeRadioButton2.Size = New System.Drawing.Size(150, 22)
        Me.CumulativeRadioButton2.TabIndex = 33
        Me.CumulativeRadioButton2.UseVisualStyleBackColor = True
        '
        'OptionsPanel2
        '
        Me.OptionsPanel2.Location = New System.Drawing.Point(10, 10)
        Me.OptionsPanel2.Name = "OptionsPanel2"
        Me.OptionsPanel2.Size = New System.Drawing.Size(60, 30)
        Me.OptionsPanel2.TabIndex = 0
        '
        'PreviewPanel2
        '
        Me.PreviewPanel2.Location = New System.Drawing.Point(10, 46)
        Me.PreviewPanel2.Name = "PreviewPanel2"
        Me.PreviewPanel2.Size = New System.Drawing.Size(60, 30)
        Me.PreviewPanel2.TabIndex = 1
        '
        'LegendPanel2
        '
        Me.LegendPanel2.Location = New System.Drawing.Point(10, 82)
        Me.LegendPanel2.Name = "LegendPanel2"
        Me.LegendPanel2.Size = New System.Drawing.Size(60, 30)
        Me.LegendPanel2.TabIndex = 2
        '
        'FooterPanel2
        '
        Me.FooterPanel2.Location = New System.Drawing.Point(10, 118)
        Me.FooterPanel2.Name = "FooterPanel2"
        Me.FooterPanel2.Size = New System.Drawing.Size(60, 30)
        Me.FooterPanel2.TabIndex = 3
        '
        'NotesPanel2
        '
        Me.NotesPanel2.Controls.Add(Me.RichTextBox_Notes)
        Me.NotesPanel2.Location = New System.Drawing.Point(10, 154)
        Me.NotesPanel2.Name = "NotesPanel2"
        Me.NotesPanel2.Size = New System.Drawing.Size(320, 100)
        Me.NotesPanel2.TabIndex = 4
        '
        'RichTextBox_Notes
        '
        Me.RichTextBox_Notes.Location = New System.Drawing.Point(10, 10)
        Me.RichTextBox_Notes.Name = "RichTextBox_Notes"
        Me.RichTextBox_Notes.Size = New System.Drawing.Size(300, 80)
        Me.RichTextBox_Notes.TabIndex = 0
        '
        'TicksHistoFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(963, 590)
        Me.Controls.Add(Me.FormBackPanel2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TicksHistoFrm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.NotesPanel2.ResumeLayout(False)
        CType(Me.OffsetSpinBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FooterPanel2.ResumeLayout(False)
        CType(Me.StepSpinBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LegendPanel2.ResumeLayout(False)
        Me.PreviewPanel2.ResumeLayout(False)
        Me.AccentFramePanel2.ResumeLayout(False)
        CType(Me.BinSpinBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ButtonsPanel2.ResumeLayout(False)
        Me.OptionsPanel2.ResumeLayout(False)
        CType(Me.TickCountSpinBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DetailPanel2.ResumeLayout(False)
        Me.SummaryPanel2.ResumeLayout(False)
        Me.HeaderPanel2.ResumeLayout(False)
        Me.AccentBorderPanel2.ResumeLayout(False)
        Me.ContentSplitter2.Panel1.ResumeLayout(False)
        Me.ContentSplitter2.Panel2.ResumeLayout(False)
        CType(Me.ContentSplitter2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContentSplitter2.ResumeLayout(False)
        Me.FormBackPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents FormBackPanel2 As GALVITRO2.PanelFormBack
    Friend WithEvents ContentSplitter2 As System.Windows.Forms.SplitContainer
    Friend WithEvents AccentBorderPanel2 As GALVITRO2.PanelBlueBorder
    Friend WithEvents HeaderPanel2 As GALVITRO2.PanelNC
    Friend WithEvents SummaryPanel2 As GALVITRO2.PanelNC
    Friend WithEvents DetailPanel2 As GALVITRO2.PanelNC
    Friend WithEvents IncludeCheckBox2 As GALVITRO2.CheckBoxNC
    Friend WithEvents TickCountSpinBox2 As GALVITRO2.SpinBoxNC
    Friend WithEvents TitleTextBox2 As GALVITRO2.TextBoxNC
    Friend WithEvents SectionUnderline2 As GALVITRO2.HeadingUnderline
    Friend WithEvents ModeRadioButton2 As GALVITRO2.RadioButtonNC
    Friend WithEvents ScaleRadioButton2 As GALVITRO2.RadioButtonNC
    Friend WithEvents RangeRadioButton2 As GALVITRO2.RadioButtonNC
    Friend WithEvents OptionsPanel2 As GALVITRO2.PanelNC
    Friend WithEvents ButtonsPanel2 As GALVITRO2.PanelNC
    Friend WithEvents MinLabel2 As GALVITRO2.LabelNC
    Friend WithEvents MaxLabel2 As GALVITRO2.LabelNC
    Friend WithEvents MinTextBox2 As GALVITRO2.TextBoxNC
    Friend WithEvents MaxTextBox2 As GALVITRO2.TextBoxNC
    Friend WithEvents UnitComboBox2 As GALVITRO2.ComboBoxNC
    Friend WithEvents BinSpinBox2 As GALVITRO2.SpinBoxNC
    Friend WithEvents ColorComboBox2 As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelTextBox2 As GALVITRO2.TextBoxNC
    Friend WithEvents SecondUnderline2 As GALVITRO2.HeadingUnderline
    Friend WithEvents LinearRadioButton2 As GALVITRO2.RadioButtonNC
    Friend WithEvents LogRadioButton2 As GALVITRO2.RadioButtonNC
    Friend WithEvents AutoRadioButton2 As GALVITRO2.RadioButtonNC
    Friend WithEvents ManualRadioButton2 As GALVITRO2.RadioButtonNC
    Friend WithEvents AccentFramePanel2 As GALVITRO2.PanelBlueBorder
    Friend WithEvents PreviewPanel2 As GALVITRO2.PanelNC
    Friend WithEvents ApplyButton2 As GALVITRO2.ButtonNC
    Friend WithEvents ResetButton2 As GALVITRO2.ButtonNC
    Friend WithEvents ShowRadioButton2 As GALVITRO2.RadioButtonNC
    Friend WithEvents LegendPanel2 As GALVITRO2.PanelNC
    Friend WithEvents StepSpinBox2 As GALVITRO2.SpinBoxNC
    Friend WithEvents FirstRadioButton2 As GALVITRO2.RadioButtonNC
    Friend WithEvents SecondRadioButton2 As GALVITRO2.RadioButtonNC
    Friend WithEvents StepLabel2 As GALVITRO2.LabelNC
    Friend WithEvents FooterPanel2 As GALVITRO2.PanelNC
    Friend WithEvents OffsetSpinBox2 As GALVITRO2.SpinBoxNC
    Friend WithEvents HistogramRadioButton2 As GALVITRO2.RadioButtonNC
    Friend WithEvents CurveRadioButton2 As GALVITRO2.RadioButtonNC
    Friend WithEvents OffsetLabel2 As GALVITRO2.LabelNC
    Friend WithEvents CumulativeRadioButton2 As GALVITRO2.RadioButtonNC
    Friend WithEvents NotesPanel2 As GALVITRO2.PanelNC
    Friend WithEvents RichTextBox_Notes As System.Windows.Forms.RichTextBox
End Class
