<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class BarsFrm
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.OkButton = New GALVITRO2.ButtonNC()
        Me.CancelButton = New GALVITRO2.ButtonNC()
        Me.FormBackPanel = New GALVITRO2.PanelFormBack()
        Me.HeaderPanel = New GALVITRO2.PanelNC()
        Me.BlueBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.ContentPanel = New GALVITRO2.PanelNC()
        Me.FooterPanel = New GALVITRO2.PanelNC()
        Me.FillSelector = New GALVITRO2.SplitButton()
        Me.FillLabel = New GALVITRO2.LabelNC()
        Me.SolidFillRadio = New GALVITRO2.RadioButtonNC()
        Me.WidthSpinBox = New GALVITRO2.SpinBoxNC()
        Me.Label2 = New GALVITRO2.LabelNC()
        Me.TransparencyLabel = New GALVITRO2.LabelNC()
        Me.TransparencySpinBox = New GALVITRO2.SpinBoxNC()
        Me.FillPanel = New GALVITRO2.PanelNC()
        Me.FillHeadingUnderline = New GALVITRO2.HeadingUnderline()
        Me.BorderPanel = New GALVITRO2.PanelNC()
        Me.BorderHeadingUnderline = New GALVITRO2.HeadingUnderline()
        Me.PreviewPanel = New GALVITRO2.PanelNC()
        Me.GradientRadio = New GALVITRO2.RadioButtonNC()
        Me.GradientPanel = New GALVITRO2.PanelNC()
        Me.GradientHeadingUnderline = New GALVITRO2.HeadingUnderline()
        Me.GradientSpinBox = New GALVITRO2.SpinBoxNC()
        Me.GradientLabel = New GALVITRO2.LabelNC()
        Me.BorderWidthSpinBox = New GALVITRO2.SpinBoxNC()
        Me.BorderSplitButton = New GALVITRO2.SplitButton()
        Me.BorderLabel = New GALVITRO2.LabelNC()
        Me.BorderColorLabel = New GALVITRO2.LabelNC()
        Me.SolidBorderRadio = New GALVITRO2.RadioButtonNC()
        Me.NoBorderRadio = New GALVITRO2.RadioButtonNC()
        Me.ColorPanel = New GALVITRO2.PanelNC()
        Me.FormBackPanel.SuspendLayout()
        Me.HeaderPanel.SuspendLayout()
        Me.BlueBorderPanel.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        Me.FooterPanel.SuspendLayout()
        CType(Me.WidthSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TransparencySpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FillPanel.SuspendLayout()
        Me.BorderPanel.SuspendLayout()
        Me.PreviewPanel.SuspendLayout()
        Me.GradientPanel.SuspendLayout()
        CType(Me.GradientSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BorderWidthSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ColorPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormBackPanel
        '
        Me.FormBackPanel.Controls.Add(Me.FooterPanel)
        Me.FormBackPanel.Controls.Add(Me.BlueBorderPanel)
        Me.FormBackPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FormBackPanel.Name = "FormBackPanel"
        Me.FormBackPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.FormBackPanel.Size = New System.Drawing.Size(560, 598)
        Me.FormBackPanel.TabIndex = 0
        '
        'FooterPanel
        '
        Me.FooterPanel.Controls.Add(Me.OkButton)
        Me.FooterPanel.Controls.Add(Me.CancelButton)
        Me.FooterPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FooterPanel.Name = "FooterPanel"
        Me.FooterPanel.Size = New System.Drawing.Size(540, 44)
        Me.FooterPanel.TabIndex = 0
        '
        'OkButton
        '
        Me.OkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OkButton.Location = New System.Drawing.Point(354, 9)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(90, 26)
        Me.OkButton.TabIndex = 0
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.Location = New System.Drawing.Point(450, 9)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(90, 26)
        Me.CancelButton.TabIndex = 1
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'BlueBorderPanel
        '
        Me.BlueBorderPanel.Controls.Add(Me.ContentPanel)
        Me.BlueBorderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BlueBorderPanel.Name = "BlueBorderPanel"
        Me.BlueBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BlueBorderPanel.Size = New System.Drawing.Size(560, 598)
        Me.BlueBorderPanel.TabIndex = 1
        '
        'ContentPanel
        '
        Me.ContentPanel.AutoScroll = True
        Me.ContentPanel.BackColor = System.Drawing.Color.White
        Me.ContentPanel.Controls.Add(Me.HeaderPanel)
        Me.ContentPanel.Controls.Add(Me.SolidFillRadio)
        Me.ContentPanel.Controls.Add(Me.WidthSpinBox)
        Me.ContentPanel.Controls.Add(Me.Label2)
        Me.ContentPanel.Controls.Add(Me.TransparencyLabel)
        Me.ContentPanel.Controls.Add(Me.TransparencySpinBox)
        Me.ContentPanel.Controls.Add(Me.FillPanel)
        Me.ContentPanel.Controls.Add(Me.BorderPanel)
        Me.ContentPanel.Controls.Add(Me.BorderHeadingUnderline)
        Me.ContentPanel.Controls.Add(Me.PreviewPanel)
        Me.ContentPanel.Controls.Add(Me.GradientPanel)
        Me.ContentPanel.Controls.Add(Me.BorderWidthSpinBox)
        Me.ContentPanel.Controls.Add(Me.BorderSplitButton)
        Me.ContentPanel.Controls.Add(Me.BorderLabel)
        Me.ContentPanel.Controls.Add(Me.SolidBorderRadio)
        Me.ContentPanel.Controls.Add(Me.NoBorderRadio)
        Me.ContentPanel.Controls.Add(Me.ColorPanel)
        Me.ContentPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentPanel.Name = "ContentPanel"
        Me.ContentPanel.Size = New System.Drawing.Size(560, 598)
        Me.ContentPanel.TabIndex = 0
        '
        'HeaderPanel
        '
        Me.HeaderPanel.Location = New System.Drawing.Point(10, 40)
        Me.HeaderPanel.Name = "HeaderPanel"
        Me.HeaderPanel.Size = New System.Drawing.Size(60, 30)
        Me.HeaderPanel.TabIndex = 0
        '
        'SolidFillRadio
        '
        Me.SolidFillRadio.Location = New System.Drawing.Point(10, 76)
        Me.SolidFillRadio.Name = "SolidFillRadio"
        Me.SolidFillRadio.Size = New System.Drawing.Size(150, 22)
        Me.SolidFillRadio.TabIndex = 1
        Me.SolidFillRadio.UseVisualStyleBackColor = True
        '
        'WidthSpinBox
        '
        Me.WidthSpinBox.Location = New System.Drawing.Point(166, 76)
        Me.WidthSpinBox.Name = "WidthSpinBox"
        Me.WidthSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.WidthSpinBox.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.TabIndex = 3
        '
        'TransparencyLabel
        '
        Me.TransparencyLabel.Location = New System.Drawing.Point(10, 130)
        Me.TransparencyLabel.Name = "TransparencyLabel"
        Me.TransparencyLabel.Size = New System.Drawing.Size(110, 20)
        Me.TransparencyLabel.TabIndex = 4
        '
        'TransparencySpinBox
        '
        Me.TransparencySpinBox.Location = New System.Drawing.Point(126, 130)
        Me.TransparencySpinBox.Name = "TransparencySpinBox"
        Me.TransparencySpinBox.Size = New System.Drawing.Size(70, 22)
        Me.TransparencySpinBox.TabIndex = 5
        '
        'FillPanel
        '
        Me.FillPanel.Controls.Add(Me.FillSelector)
        Me.FillPanel.Controls.Add(Me.FillLabel)
        Me.FillPanel.Controls.Add(Me.FillHeadingUnderline)
        Me.FillPanel.Location = New System.Drawing.Point(10, 158)
        Me.FillPanel.Name = "FillPanel"
        Me.FillPanel.Size = New System.Drawing.Size(130, 102)
        Me.FillPanel.TabIndex = 6
        '
        'FillSelector
        '
        Me.FillSelector.AnimationSpeed = 0
        Me.FillSelector.Location = New System.Drawing.Point(10, 40)
        Me.FillSelector.Name = "FillSelector"
        Me.FillSelector.Size = New System.Drawing.Size(90, 26)
        Me.FillSelector.TabIndex = 0
        Me.FillSelector.UseVisualStyleBackColor = True
        '
        'FillLabel
        '
        Me.FillLabel.Location = New System.Drawing.Point(10, 72)
        Me.FillLabel.Name = "FillLabel"
        Me.FillLabel.Size = New System.Drawing.Size(110, 20)
        Me.FillLabel.TabIndex = 1
        '
        'FillHeadingUnderline
        '
        Me.FillHeadingUnderline.Location = New System.Drawing.Point(10, 10)
        Me.FillHeadingUnderline.Name = "FillHeadingUnderline"
        Me.FillHeadingUnderline.Size = New System.Drawing.Size(540, 24)
        Me.FillHeadingUnderline.TabIndex = 2
        '
        'BorderPanel
        '
        Me.BorderPanel.Location = New System.Drawing.Point(10, 266)
        Me.BorderPanel.Name = "BorderPanel"
        Me.BorderPanel.Size = New System.Drawing.Size(60, 30)
        Me.BorderPanel.TabIndex = 7
        '
        'BorderHeadingUnderline
        '
        Me.BorderHeadingUnderline.Location = New System.Drawing.Point(10, 10)
        Me.BorderHeadingUnderline.Name = "BorderHeadingUnderline"
        Me.BorderHeadingUnderline.Size = New System.Drawing.Size(540, 24)
        Me.BorderHeadingUnderline.TabIndex = 8
        '
        'PreviewPanel
        '
        Me.PreviewPanel.Location = New System.Drawing.Point(10, 302)
        Me.PreviewPanel.Name = "PreviewPanel"
        Me.PreviewPanel.Size = New System.Drawing.Size(60, 30)
        Me.PreviewPanel.TabIndex = 9
        '
        'GradientPanel
        '
        Me.GradientPanel.Controls.Add(Me.GradientRadio)
        Me.GradientPanel.Controls.Add(Me.GradientHeadingUnderline)
        Me.GradientPanel.Controls.Add(Me.GradientSpinBox)
        Me.GradientPanel.Controls.Add(Me.GradientLabel)
        Me.GradientPanel.Location = New System.Drawing.Point(10, 338)
        Me.GradientPanel.Name = "GradientPanel"
        Me.GradientPanel.Size = New System.Drawing.Size(362, 72)
        Me.GradientPanel.TabIndex = 10
        '
        'GradientRadio
        '
        Me.GradientRadio.Location = New System.Drawing.Point(126, 40)
        Me.GradientRadio.Name = "GradientRadio"
        Me.GradientRadio.Size = New System.Drawing.Size(150, 22)
        Me.GradientRadio.TabIndex = 0
        Me.GradientRadio.UseVisualStyleBackColor = True
        '
        'GradientHeadingUnderline
        '
        Me.GradientHeadingUnderline.Location = New System.Drawing.Point(10, 10)
        Me.GradientHeadingUnderline.Name = "GradientHeadingUnderline"
        Me.GradientHeadingUnderline.Size = New System.Drawing.Size(540, 24)
        Me.GradientHeadingUnderline.TabIndex = 1
        '
        'GradientSpinBox
        '
        Me.GradientSpinBox.Location = New System.Drawing.Point(282, 40)
        Me.GradientSpinBox.Name = "GradientSpinBox"
        Me.GradientSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.GradientSpinBox.TabIndex = 2
        '
        'GradientLabel
        '
        Me.GradientLabel.Location = New System.Drawing.Point(10, 40)
        Me.GradientLabel.Name = "GradientLabel"
        Me.GradientLabel.Size = New System.Drawing.Size(110, 20)
        Me.GradientLabel.TabIndex = 3
        '
        'BorderWidthSpinBox
        '
        Me.BorderWidthSpinBox.Location = New System.Drawing.Point(10, 416)
        Me.BorderWidthSpinBox.Name = "BorderWidthSpinBox"
        Me.BorderWidthSpinBox.Size = New System.Drawing.Size(70, 22)
        Me.BorderWidthSpinBox.TabIndex = 11
        '
        'BorderSplitButton
        '
        Me.BorderSplitButton.AnimationSpeed = 0
        Me.BorderSplitButton.Location = New System.Drawing.Point(126, 444)
        Me.BorderSplitButton.Name = "BorderSplitButton"
        Me.BorderSplitButton.Size = New System.Drawing.Size(90, 26)
        Me.BorderSplitButton.TabIndex = 12
        Me.BorderSplitButton.UseVisualStyleBackColor = True
        '
        'BorderLabel
        '
        Me.BorderLabel.Location = New System.Drawing.Point(10, 444)
        Me.BorderLabel.Name = "BorderLabel"
        Me.BorderLabel.Size = New System.Drawing.Size(110, 20)
        Me.BorderLabel.TabIndex = 13
        '
        'SolidBorderRadio
        '
        Me.SolidBorderRadio.Location = New System.Drawing.Point(222, 444)
        Me.SolidBorderRadio.Name = "SolidBorderRadio"
        Me.SolidBorderRadio.Size = New System.Drawing.Size(150, 22)
        Me.SolidBorderRadio.TabIndex = 14
        Me.SolidBorderRadio.UseVisualStyleBackColor = True
        '
        'NoBorderRadio
        '
        Me.NoBorderRadio.Location = New System.Drawing.Point(378, 444)
        Me.NoBorderRadio.Name = "NoBorderRadio"
        Me.NoBorderRadio.Size = New System.Drawing.Size(150, 22)
        Me.NoBorderRadio.TabIndex = 15
        Me.NoBorderRadio.UseVisualStyleBackColor = True
        '
        'ColorPanel
        '
        Me.ColorPanel.Controls.Add(Me.BorderColorLabel)
        Me.ColorPanel.Location = New System.Drawing.Point(10, 476)
        Me.ColorPanel.Name = "ColorPanel"
        Me.ColorPanel.Size = New System.Drawing.Size(130, 40)
        Me.ColorPanel.TabIndex = 16
        '
        'BorderColorLabel
        '
        Me.BorderColorLabel.Location = New System.Drawing.Point(10, 10)
        Me.BorderColorLabel.Name = "BorderColorLabel"
        Me.BorderColorLabel.Size = New System.Drawing.Size(110, 20)
        Me.BorderColorLabel.TabIndex = 0
        '
        'BarsFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(560, 598)
        Me.Controls.Add(Me.FormBackPanel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BarsFrm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ColorPanel.ResumeLayout(False)
        CType(Me.BorderWidthSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GradientSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GradientPanel.ResumeLayout(False)
        Me.PreviewPanel.ResumeLayout(False)
        Me.BorderPanel.ResumeLayout(False)
        Me.FillPanel.ResumeLayout(False)
        CType(Me.TransparencySpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WidthSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FooterPanel.ResumeLayout(False)
        Me.ContentPanel.ResumeLayout(False)
        Me.BlueBorderPanel.ResumeLayout(False)
        Me.HeaderPanel.ResumeLayout(False)
        Me.FormBackPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents OkButton As GALVITRO2.ButtonNC
    Friend Shadows WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents HeaderPanel As GALVITRO2.PanelNC
    Friend WithEvents BlueBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
    Friend WithEvents FillSelector As GALVITRO2.SplitButton
    Friend WithEvents FillLabel As GALVITRO2.LabelNC
    Friend WithEvents SolidFillRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents WidthSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents Label2 As GALVITRO2.LabelNC
    Friend WithEvents TransparencyLabel As GALVITRO2.LabelNC
    Friend WithEvents TransparencySpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents FillPanel As GALVITRO2.PanelNC
    Friend WithEvents FillHeadingUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents BorderPanel As GALVITRO2.PanelNC
    Friend WithEvents BorderHeadingUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents PreviewPanel As GALVITRO2.PanelNC
    Friend WithEvents GradientRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents GradientPanel As GALVITRO2.PanelNC
    Friend WithEvents GradientHeadingUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents GradientSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents GradientLabel As GALVITRO2.LabelNC
    Friend WithEvents BorderWidthSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents BorderSplitButton As GALVITRO2.SplitButton
    Friend WithEvents BorderLabel As GALVITRO2.LabelNC
    Friend WithEvents BorderColorLabel As GALVITRO2.LabelNC
    Friend WithEvents SolidBorderRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents NoBorderRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents ColorPanel As GALVITRO2.PanelNC
End Class
