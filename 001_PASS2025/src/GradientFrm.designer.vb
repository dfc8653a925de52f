<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GradientFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (Me.components Is Nothing) Then
                    Me.components.Dispose()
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
        Me.components = New System.ComponentModel.Container()
        Me.GradientPreview = New GALVITRO2.PictureBoxNC()
        Me.PreviewPanel = New GALVITRO2.PanelNC()
        Me.StopContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ColorMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PositionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OkButton = New GALVITRO2.ButtonNC()
        Me.ResetButton = New GALVITRO2.ButtonNC()
        Me.AddStopButton = New GALVITRO2.ButtonNC()
        Me.CloseButton = New GALVITRO2.ButtonNC()
        Me.InterpolationComboBox = New GALVITRO2.ComboBoxNC()
        Me.PositionSpinBox = New GALVITRO2.SpinBoxNC()
        Me.StopComboBox = New GALVITRO2.ComboBoxNC()
        Me.HintToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.PositionLabel = New GALVITRO2.LabelNC()
        Me.ValueLabel = New GALVITRO2.LabelNC()
        Me.RefreshTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ColorSplitButton = New GALVITRO2.SplitButton()
        Me.PresetDropDown = New GALVITRO2.DropDownButton()
        Me.DeleteStopButton = New GALVITRO2.ButtonNC()
        Me.TitleLabel = New GALVITRO2.LabelNC()
        Me.IconPictureBox = New GALVITRO2.PictureBoxNC()
        Me.LogoPictureBox = New GALVITRO2.PictureBoxNC()
        Me.SubtitleLabel = New GALVITRO2.LabelNC()
        Me.BlueBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.FormBackPanel = New GALVITRO2.PanelFormBack()
        Me.HeaderPanel = New GALVITRO2.PanelNC()
        Me.BodyPanel = New GALVITRO2.PanelNC()
        Me.FooterPanel = New GALVITRO2.PanelNC()
        Me.ResetMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label2 = New GALVITRO2.LabelNC()
        Me.PresetContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SavePresetMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadPresetMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SortStopsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReverseMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InvertMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RandomMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SmoothMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SharpMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GrayscaleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SepiaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolbarPanel = New GALVITRO2.PanelNC()
        Me.StatusLabel = New GALVITRO2.LabelNC()
        Me.HeadingUnderlinePanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.Circle = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.PreviewPanel.SuspendLayout()
        Me.StopContextMenu.SuspendLayout()
        CType(Me.PositionSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BlueBorderPanel.SuspendLayout()
        Me.FormBackPanel.SuspendLayout()
        Me.HeaderPanel.SuspendLayout()
        Me.BodyPanel.SuspendLayout()
        Me.FooterPanel.SuspendLayout()
        Me.PresetContextMenu.SuspendLayout()
        Me.ToolbarPanel.SuspendLayout()
        Me.HeadingUnderlinePanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormBackPanel
        '
        Me.FormBackPanel.Controls.Add(Me.FooterPanel)
        Me.FormBackPanel.Controls.Add(Me.BlueBorderPanel)
        Me.FormBackPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FormBackPanel.Name = "FormBackPanel"
        Me.FormBackPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.FormBackPanel.Size = New System.Drawing.Size(440, 516)
        Me.FormBackPanel.TabIndex = 0
        '
        'FooterPanel
        '
        Me.FooterPanel.Controls.Add(Me.OkButton)
        Me.FooterPanel.Controls.Add(Me.ResetButton)
        Me.FooterPanel.Controls.Add(Me.CloseButton)
        Me.FooterPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FooterPanel.Name = "FooterPanel"
        Me.FooterPanel.Size = New System.Drawing.Size(420, 44)
        Me.FooterPanel.TabIndex = 0
        '
        'OkButton
        '
        Me.OkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OkButton.Location = New System.Drawing.Point(138, 9)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(90, 26)
        Me.OkButton.TabIndex = 0
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'ResetButton
        '
        Me.ResetButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ResetButton.Location = New System.Drawing.Point(234, 9)
        Me.ResetButton.Name = "ResetButton"
        Me.ResetButton.Size = New System.Drawing.Size(90, 26)
        Me.ResetButton.TabIndex = 1
        Me.ResetButton.UseVisualStyleBackColor = True
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.Location = New System.Drawing.Point(330, 9)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(90, 26)
        Me.CloseButton.TabIndex = 2
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'BlueBorderPanel
        '
        Me.BlueBorderPanel.Controls.Add(Me.BodyPanel)
        Me.BlueBorderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BlueBorderPanel.Name = "BlueBorderPanel"
        Me.BlueBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BlueBorderPanel.Size = New System.Drawing.Size(440, 516)
        Me.BlueBorderPanel.TabIndex = 1
        '
        'BodyPanel
        '
        Me.BodyPanel.AutoScroll = True
        Me.BodyPanel.BackColor = System.Drawing.Color.White
        Me.BodyPanel.Controls.Add(Me.PreviewPanel)
        Me.BodyPanel.Controls.Add(Me.AddStopButton)
        Me.BodyPanel.Controls.Add(Me.InterpolationComboBox)
        Me.BodyPanel.Controls.Add(Me.PositionSpinBox)
        Me.BodyPanel.Controls.Add(Me.StopComboBox)
        Me.BodyPanel.Controls.Add(Me.PositionLabel)
        Me.BodyPanel.Controls.Add(Me.ValueLabel)
        Me.BodyPanel.Controls.Add(Me.ColorSplitButton)
        Me.BodyPanel.Controls.Add(Me.PresetDropDown)
        Me.BodyPanel.Controls.Add(Me.DeleteStopButton)
        Me.BodyPanel.Controls.Add(Me.TitleLabel)
        Me.BodyPanel.Controls.Add(Me.IconPictureBox)
        Me.BodyPanel.Controls.Add(Me.LogoPictureBox)
        Me.BodyPanel.Controls.Add(Me.SubtitleLabel)
        Me.BodyPanel.Controls.Add(Me.HeaderPanel)
        Me.BodyPanel.Controls.Add(Me.Label2)
        Me.BodyPanel.Controls.Add(Me.ToolbarPanel)
        Me.BodyPanel.Controls.Add(Me.StatusLabel)
        Me.BodyPanel.Controls.Add(Me.HeadingUnderlinePanel)
        Me.BodyPanel.Controls.Add(Me.ShapeContainer1)
        Me.BodyPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BodyPanel.Name = "BodyPanel"
        Me.BodyPanel.Size = New System.Drawing.Size(440, 516)
        Me.BodyPanel.TabIndex = 0
        '
        'PreviewPanel
        '
        Me.PreviewPanel.Controls.Add(Me.GradientPreview)
        Me.PreviewPanel.Location = New System.Drawing.Point(10, 10)
        Me.PreviewPanel.Name = "PreviewPanel"
        Me.PreviewPanel.Size = New System.Drawing.Size(80, 60)
        Me.PreviewPanel.TabIndex = 0
        '
        'GradientPreview
        '
        Me.GradientPreview.Location = New System.Drawing.Point(10, 10)
        Me.GradientPreview.Name = "GradientPreview"
        Me.GradientPreview.Size = New System.Drawing.Size(60, 40)
        Me.GradientPreview.TabIndex = 0
        '
        'AddStopButton
        '
        Me.AddStopButton.Location = New System.Drawing.Point(10, 76)
        Me.AddStopButton.Name = "AddStopButton"
        Me.AddStopButton.Size = New System.Drawing.Size(90, 26)
        Me.AddStopButton.TabIndex = 1
        Me.AddStopButton.UseVisualStyleBackColor = True
        '
        'InterpolationComboBox
        '
        Me.InterpolationComboBox.FormattingEnabled = True
        Me.InterpolationComboBox.Location = New System.Drawing.Point(106, 76)
        Me.InterpolationComboBox.Name = "InterpolationComboBox"
        Me.InterpolationComboBox.Size = New System.Drawing.Size(150, 22)
        Me.InterpolationComboBox.TabIndex = 2
        '
        'PositionSpinBox
        '
        Me.PositionSpinBox.Location = New System.Drawing.Point(126, 108)
        Me.PositionSpinBox.Name = "PositionSpinBox"
        Me.PositionSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.PositionSpinBox.TabIndex = 3
        '
        'StopComboBox
        '
        Me.StopComboBox.FormattingEnabled = True
        Me.StopComboBox.Location = New System.Drawing.Point(202, 108)
        Me.StopComboBox.Name = "StopComboBox"
        Me.StopComboBox.Size = New System.Drawing.Size(150, 22)
        Me.StopComboBox.TabIndex = 4
        '
        'PositionLabel
        '
        Me.PositionLabel.Location = New System.Drawing.Point(10, 108)
        Me.PositionLabel.Name = "PositionLabel"
        Me.PositionLabel.Size = New System.Drawing.Size(110, 20)
        Me.PositionLabel.TabIndex = 5
        '
        'ValueLabel
        '
        Me.ValueLabel.Location = New System.Drawing.Point(10, 136)
        Me.ValueLabel.Name = "ValueLabel"
        Me.ValueLabel.Size = New System.Drawing.Size(110, 20)
        Me.ValueLabel.TabIndex = 6
        '
        'ColorSplitButton
        '
        Me.ColorSplitButton.AnimationSpeed = 0
        Me.ColorSplitButton.ButtonCount = 36
        Me.ColorSplitButton.ButtonHeight = 30
        Me.ColorSplitButton.ButtonWidth = 30
        Me.ColorSplitButton.ColumnCount = 9
        Me.ColorSplitButton.CustomButtonShow = True
        Me.ColorSplitButton.Location = New System.Drawing.Point(126, 136)
        Me.ColorSplitButton.Name = "ColorSplitButton"
        Me.ColorSplitButton.Size = New System.Drawing.Size(90, 26)
        Me.ColorSplitButton.TabIndex = 7
        Me.ColorSplitButton.UseVisualStyleBackColor = True
        '
        'PresetDropDown
        '
        Me.PresetDropDown.AnimationSpeed = 0
        Me.PresetDropDown.Location = New System.Drawing.Point(222, 136)
        Me.PresetDropDown.Name = "PresetDropDown"
        Me.PresetDropDown.Size = New System.Drawing.Size(90, 26)
        Me.PresetDropDown.TabIndex = 8
        Me.PresetDropDown.UseVisualStyleBackColor = True
        '
        'DeleteStopButton
        '
        Me.DeleteStopButton.Location = New System.Drawing.Point(318, 136)
        Me.DeleteStopButton.Name = "DeleteStopButton"
        Me.DeleteStopButton.Size = New System.Drawing.Size(90, 26)
        Me.DeleteStopButton.TabIndex = 9
        Me.DeleteStopButton.UseVisualStyleBackColor = True
        '
        'TitleLabel
        '
        Me.TitleLabel.Location = New System.Drawing.Point(10, 168)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(110, 20)
        Me.TitleLabel.TabIndex = 10
        '
        'IconPictureBox
        '
        Me.IconPictureBox.Location = New System.Drawing.Point(126, 168)
        Me.IconPictureBox.Name = "IconPictureBox"
        Me.IconPictureBox.Size = New System.Drawing.Size(60, 40)
        Me.IconPictureBox.TabIndex = 11
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.Location = New System.Drawing.Point(192, 168)
        Me.LogoPictureBox.Name = "LogoPictureBox"
        Me.LogoPictureBox.Size = New System.Drawing.Size(60, 40)
        Me.LogoPictureBox.TabIndex = 12
        '
        'SubtitleLabel
        '
        Me.SubtitleLabel.Location = New System.Drawing.Point(10, 214)
        Me.SubtitleLabel.Name = "SubtitleLabel"
        Me.SubtitleLabel.Size = New System.Drawing.Size(110, 20)
        Me.SubtitleLabel.TabIndex = 13
        '
        'HeaderPanel
        '
        Me.HeaderPanel.Location = New System.Drawing.Point(10, 240)
        Me.HeaderPanel.Name = "HeaderPanel"
        Me.HeaderPanel.Size = New System.Drawing.Size(60, 30)
        Me.HeaderPanel.TabIndex = 14
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 276)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.TabIndex = 15
        '
        'ToolbarPanel
        '
        Me.ToolbarPanel.Location = New System.Drawing.Point(10, 302)
        Me.ToolbarPanel.Name = "ToolbarPanel"
        Me.ToolbarPanel.Size = New System.Drawing.Size(60, 30)
        Me.ToolbarPanel.TabIndex = 16
        '
        'StatusLabel
        '
        Me.StatusLabel.Location = New System.Drawing.Point(10, 338)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(110, 20)
        Me.StatusLabel.TabIndex = 17
        '
        'HeadingUnderlinePanel
        '
        Me.HeadingUnderlinePanel.Location = New System.Drawing.Point(10, 364)
        Me.HeadingUnderlinePanel.Name = "HeadingUnderlinePanel"
        Me.HeadingUnderlinePanel.Size = New System.Drawing.Size(60, 30)
        Me.HeadingUnderlinePanel.TabIndex = 18
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.Circle, Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Location = New System.Drawing.Point(10, 400)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Size = New System.Drawing.Size(200, 40)
        Me.ShapeContainer1.TabIndex = 19
        '
        'StopContextMenu
        '
        Me.StopContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ColorMenuItem, Me.PositionMenuItem, Me.ResetMenuItem, Me.CopyMenuItem, Me.PasteMenuItem, Me.ExportMenuItem})
        Me.StopContextMenu.Name = "StopContextMenu"
        Me.StopContextMenu.Size = New System.Drawing.Size(181, 26)
        '
        'PresetContextMenu
        '
        Me.PresetContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SavePresetMenuItem, Me.LoadPresetMenuItem, Me.SortStopsMenuItem, Me.ReverseMenuItem, Me.InvertMenuItem, Me.RandomMenuItem, Me.ClearMenuItem, Me.SmoothMenuItem, Me.SharpMenuItem, Me.GrayscaleMenuItem, Me.SepiaMenuItem, Me.MenuSeparator})
        Me.PresetContextMenu.Name = "PresetContextMenu"
        Me.PresetContextMenu.Size = New System.Drawing.Size(181, 26)
        '
        'ColorMenuItem
        '
        Me.ColorMenuItem.Name = "ColorMenuItem"
        Me.ColorMenuItem.Size = New System.Drawing.Size(180, 22)
        '
        'PositionMenuItem
        '
        Me.PositionMenuItem.Name = "PositionMenuItem"
        Me.PositionMenuItem.Size = New System.Drawing.Size(180, 22)
        '
        'ResetMenuItem
        '
        Me.ResetMenuItem.Name = "ResetMenuItem"
        Me.ResetMenuItem.Size = New System.Drawing.Size(180, 22)
        '
        'CopyMenuItem
        '
        Me.CopyMenuItem.Name = "CopyMenuItem"
        Me.CopyMenuItem.Size = New System.Drawing.Size(180, 22)
        '
        'PasteMenuItem
        '
        Me.PasteMenuItem.Name = "PasteMenuItem"
        Me.PasteMenuItem.Size = New System.Drawing.Size(180, 22)
        '
        'ExportMenuItem
        '
        Me.ExportMenuItem.Name = "ExportMenuItem"
        Me.ExportMenuItem.Size = New System.Drawing.Size(180, 22)
        '
        'SavePresetMenuItem
        '
        Me.SavePresetMenuItem.Name = "SavePresetMenuItem"
        Me.SavePresetMenuItem.Size = New System.Drawing.Size(180, 22)
        '
        'LoadPresetMenuItem
        '
        Me.LoadPresetMenuItem.Name = "LoadPresetMenuItem"
        Me.LoadPresetMenuItem.Size = New System.Drawing.Size(180, 22)
        '
        'SortStopsMenuItem
        '
        Me.SortStopsMenuItem.Name = "SortStopsMenuItem"
        Me.SortStopsMenuItem.Size = New System.Drawing.Size(180, 22)
        '
        'ReverseMenuItem
        '
        Me.ReverseMenuItem.Name = "ReverseMenuItem"
        Me.ReverseMenuItem.Size = New System.Drawing.Size(180, 22)
        '
        'InvertMenuItem
        '
        Me.InvertMenuItem.Name = "InvertMenuItem"
        Me.InvertMenuItem.Size = New System.Drawing.Size(180, 22)
        '
        'RandomMenuItem
        '
        Me.RandomMenuItem.Name = "RandomMenuItem"
        Me.RandomMenuItem.Size = New System.Drawing.Size(180, 22)
        '
        'ClearMenuItem
        '
        Me.ClearMenuItem.Name = "ClearMenuItem"
        Me.ClearMenuItem.Size = New System.Drawing.Size(180, 22)
        '
        'SmoothMenuItem
        '
        Me.SmoothMenuItem.Name = "SmoothMenuItem"
        Me.SmoothMenuItem.Size = New System.Drawing.Size(180, 22)
        '
        'SharpMenuItem
        '
        Me.SharpMenuItem.Name = "SharpMenuItem"
        Me.SharpMenuItem.Size = New System.Drawing.Size(180, 22)
        '
        'GrayscaleMenuItem
        '
        Me.GrayscaleMenuItem.Name = "GrayscaleMenuItem"
        Me.GrayscaleMenuItem.Size = New System.Drawing.Size(180, 22)
        '
        'SepiaMenuItem
        '
        Me.SepiaMenuItem.Name = "SepiaMenuItem"
        Me.SepiaMenuItem.Size = New System.Drawing.Size(180, 22)
        '
        'MenuSeparator
        '
        Me.MenuSeparator.Name = "MenuSeparator"
        Me.MenuSeparator.Size = New System.Drawing.Size(177, 6)
        '
        'Circle
        '
        Me.Circle.Name = "Circle"
        Me.Circle.Location = New System.Drawing.Point(8, 8)
        Me.Circle.Size = New System.Drawing.Size(20, 20)
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 8
        Me.LineShape2.X2 = 180
        Me.LineShape2.Y1 = 18
        Me.LineShape2.Y2 = 18
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 8
        Me.LineShape1.X2 = 180
        Me.LineShape1.Y1 = 28
        Me.LineShape1.Y2 = 28
        '
        'GradientFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(440, 516)
        Me.Controls.Add(Me.FormBackPanel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GradientFrm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.HeadingUnderlinePanel.ResumeLayout(False)
        Me.ToolbarPanel.ResumeLayout(False)
        Me.PresetContextMenu.ResumeLayout(False)
        Me.FooterPanel.ResumeLayout(False)
        Me.BodyPanel.ResumeLayout(False)
        Me.HeaderPanel.ResumeLayout(False)
        Me.FormBackPanel.ResumeLayout(False)
        Me.BlueBorderPanel.ResumeLayout(False)
        CType(Me.PositionSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StopContextMenu.ResumeLayout(False)
        Me.PreviewPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents GradientPreview As GALVITRO2.PictureBoxNC
    Friend WithEvents PreviewPanel As GALVITRO2.PanelNC
    Friend WithEvents StopContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ColorMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PositionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OkButton As GALVITRO2.ButtonNC
    Friend WithEvents ResetButton As GALVITRO2.ButtonNC
    Friend WithEvents AddStopButton As GALVITRO2.ButtonNC
    Friend WithEvents CloseButton As GALVITRO2.ButtonNC
    Friend WithEvents InterpolationComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents PositionSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents StopComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents HintToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents PositionLabel As GALVITRO2.LabelNC
    Friend WithEvents ValueLabel As GALVITRO2.LabelNC
    Friend WithEvents RefreshTimer As System.Windows.Forms.Timer
    Friend WithEvents ColorSplitButton As GALVITRO2.SplitButton
    Friend WithEvents PresetDropDown As GALVITRO2.DropDownButton
    Friend WithEvents DeleteStopButton As GALVITRO2.ButtonNC
    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
    Friend WithEvents IconPictureBox As GALVITRO2.PictureBoxNC
    Friend WithEvents LogoPictureBox As GALVITRO2.PictureBoxNC
    Friend WithEvents SubtitleLabel As GALVITRO2.LabelNC
    Friend WithEvents BlueBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents HeaderPanel As GALVITRO2.PanelNC
    Friend WithEvents BodyPanel As GALVITRO2.PanelNC
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
    Friend WithEvents ResetMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label2 As GALVITRO2.LabelNC
    Friend WithEvents PresetContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SavePresetMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadPresetMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SortStopsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReverseMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InvertMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RandomMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SmoothMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SharpMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GrayscaleMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SepiaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolbarPanel As GALVITRO2.PanelNC
    Friend WithEvents StatusLabel As GALVITRO2.LabelNC
    Friend WithEvents HeadingUnderlinePanel As GALVITRO2.PanelHeadingUnderlineTop
    Private WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents Circle As Microsoft.VisualBasic.PowerPacks.OvalShape
    Private WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
End Class
