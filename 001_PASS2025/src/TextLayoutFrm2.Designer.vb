<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TextLayoutFrm2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
        Me.FormBackPanel = New GALVITRO2.PanelFormBack()
        Me.BlueBorderTop = New GALVITRO2.PanelBlueBorder()
        Me.BlueBorderBottom = New GALVITRO2.PanelBlueBorder()
        Me.HeaderPanel = New GALVITRO2.PanelNC()
        Me.HeaderLabel = New GALVITRO2.LabelNC()
        Me.HeaderSubPanel = New GALVITRO2.PanelNC()
        Me.CloseButton = New GALVITRO2.ButtonNC()
        Me.ApplyButton = New GALVITRO2.ButtonNC()
        Me.ShiftVerticalSpin = New GALVITRO2.SpinBoxNC()
        Me.ShiftHorizontalSpin = New GALVITRO2.SpinBoxNC()
        Me.Label2 = New GALVITRO2.LabelNC()
        Me.ShiftPanel = New GALVITRO2.PanelNC()
        Me.ShiftVerticalPanel = New GALVITRO2.PanelNC()
        Me.ShiftHorizontalPanel = New GALVITRO2.PanelNC()
        Me.RotationPanel = New GALVITRO2.PanelNC()
        Me.MarginAboveLabel = New GALVITRO2.PanelNC()
        Me.MarginAboveSpin = New GALVITRO2.SpinBoxNC()
        Me.MarginBelowPanel = New GALVITRO2.PanelNC()
        Me.ShiftHeadingLine = New GALVITRO2.HeadingUnderline()
        Me.MarginHeadingLine = New GALVITRO2.HeadingUnderline()
        Me.LeftPanel = New GALVITRO2.PanelNC()
        Me.RightPanel = New GALVITRO2.PanelNC()
        Me.HortAlignCombo = New GALVITRO2.ComboBoxNC()
        Me.HortAlignPanel = New GALVITRO2.PanelNC()
        Me.HortAlignLabel = New GALVITRO2.LabelNC()
        Me.HortAlignHeading = New GALVITRO2.HeadingUnderline()
        Me.LocationHPanel = New GALVITRO2.PanelNC()
        Me.LocationVPanel = New GALVITRO2.PanelNC()
        Me.RotationSpin = New GALVITRO2.SpinBoxNC()
        Me.RotationSpinPanel = New GALVITRO2.PanelNC()
        Me.RotationLabel = New GALVITRO2.LabelNC()
        Me.RotationHeading = New GALVITRO2.HeadingUnderline()
        Me.MarginPanel = New GALVITRO2.PanelNC()
        Me.MarginAbovePanel = New GALVITRO2.PanelNC()
        Me.RotationCombo = New GALVITRO2.ComboBoxNC()
        Me.RotationComboPanel = New GALVITRO2.PanelNC()
        Me.RotationComboLabel = New GALVITRO2.LabelNC()
        Me.RotationComboHeading = New GALVITRO2.HeadingUnderline()
        Me.MarginBelowPanelB = New GALVITRO2.PanelNC()
        Me.LocationPanel = New GALVITRO2.PanelNC()
        Me.LocationSubPanel = New GALVITRO2.PanelNC()
        Me.LocationHLabel = New GALVITRO2.LabelNC()
        Me.LocationVLabel = New GALVITRO2.LabelNC()
        Me.LocationHeading = New GALVITRO2.HeadingUnderline()
        Me.LocationHText = New GALVITRO2.TextBoxNC()
        Me.LocationVText = New GALVITRO2.TextBoxNC()
        Me.LocationTextLabel = New GALVITRO2.LabelNC()
        Me.MarginBelowSpin = New GALVITRO2.SpinBoxNC()
        Me.MarginBelowLabel = New GALVITRO2.LabelNC()
        Me.FormBackPanel.SuspendLayout()
        Me.BlueBorderTop.SuspendLayout()
        Me.BlueBorderBottom.SuspendLayout()
        Me.HeaderPanel.SuspendLayout()
        Me.HeaderSubPanel.SuspendLayout()
        CType(Me.ShiftVerticalSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ShiftHorizontalSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ShiftPanel.SuspendLayout()
        Me.ShiftVerticalPanel.SuspendLayout()
        Me.ShiftHorizontalPanel.SuspendLayout()
        Me.RotationPanel.SuspendLayout()
        Me.MarginAboveLabel.SuspendLayout()
        CType(Me.MarginAboveSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MarginBelowPanel.SuspendLayout()
        Me.LeftPanel.SuspendLayout()
        Me.RightPanel.SuspendLayout()
        Me.HortAlignPanel.SuspendLayout()
        Me.LocationHPanel.SuspendLayout()
        Me.LocationVPanel.SuspendLayout()
        CType(Me.RotationSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RotationSpinPanel.SuspendLayout()
        Me.MarginPanel.SuspendLayout()
        Me.MarginAbovePanel.SuspendLayout()
        Me.RotationComboPanel.SuspendLayout()
        Me.MarginBelowPanelB.SuspendLayout()
        Me.LocationPanel.SuspendLayout()
        Me.LocationSubPanel.SuspendLayout()
        CType(Me.MarginBelowSpin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FormBackPanel
        '
        Me.FormBackPanel.Controls.Add(Me.BlueBorderBottom)
        Me.FormBackPanel.Controls.Add(Me.BlueBorderTop)
        Me.FormBackPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FormBackPanel.Name = "FormBackPanel"
        Me.FormBackPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.FormBackPanel.Size = New System.Drawing.Size(348, 900)
        Me.FormBackPanel.TabIndex = 0
        '
        'BlueBorderBottom
        '
        Me.BlueBorderBottom.Controls.Add(Me.CloseButton)
        Me.BlueBorderBottom.Controls.Add(Me.ApplyButton)
        Me.BlueBorderBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BlueBorderBottom.Name = "BlueBorderBottom"
        Me.BlueBorderBottom.Padding = New System.Windows.Forms.Padding(1)
        Me.BlueBorderBottom.Size = New System.Drawing.Size(328, 44)
        Me.BlueBorderBottom.TabIndex = 0
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.Location = New System.Drawing.Point(142, 9)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(90, 26)
        Me.CloseButton.TabIndex = 0
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'ApplyButton
        '
        Me.ApplyButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ApplyButton.Location = New System.Drawing.Point(238, 9)
        Me.ApplyButton.Name = "ApplyButton"
        Me.ApplyButton.Size = New System.Drawing.Size(90, 26)
        Me.ApplyButton.TabIndex = 1
        Me.ApplyButton.UseVisualStyleBackColor = True
        '
        'BlueBorderTop
        '
        Me.BlueBorderTop.BackColor = System.Drawing.Color.White
        Me.BlueBorderTop.Controls.Add(Me.HeaderPanel)
        Me.BlueBorderTop.Controls.Add(Me.Label2)
        Me.BlueBorderTop.Controls.Add(Me.ShiftPanel)
        Me.BlueBorderTop.Controls.Add(Me.RotationPanel)
        Me.BlueBorderTop.Controls.Add(Me.LeftPanel)
        Me.BlueBorderTop.Controls.Add(Me.RightPanel)
        Me.BlueBorderTop.Controls.Add(Me.HortAlignPanel)
        Me.BlueBorderTop.Controls.Add(Me.MarginPanel)
        Me.BlueBorderTop.Controls.Add(Me.MarginAbovePanel)
        Me.BlueBorderTop.Controls.Add(Me.LocationPanel)
        Me.BlueBorderTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BlueBorderTop.Name = "BlueBorderTop"
        Me.BlueBorderTop.Padding = New System.Windows.Forms.Padding(1)
        Me.BlueBorderTop.Size = New System.Drawing.Size(348, 900)
        Me.BlueBorderTop.TabIndex = 1
        '
        'HeaderPanel
        '
        Me.HeaderPanel.Controls.Add(Me.HeaderLabel)
        Me.HeaderPanel.Controls.Add(Me.HeaderSubPanel)
        Me.HeaderPanel.Location = New System.Drawing.Point(10, 10)
        Me.HeaderPanel.Name = "HeaderPanel"
        Me.HeaderPanel.Size = New System.Drawing.Size(130, 82)
        Me.HeaderPanel.TabIndex = 0
        '
        'HeaderLabel
        '
        Me.HeaderLabel.Location = New System.Drawing.Point(10, 10)
        Me.HeaderLabel.Name = "HeaderLabel"
        Me.HeaderLabel.Size = New System.Drawing.Size(110, 20)
        Me.HeaderLabel.TabIndex = 0
        '
        'HeaderSubPanel
        '
        Me.HeaderSubPanel.Location = New System.Drawing.Point(10, 36)
        Me.HeaderSubPanel.Name = "HeaderSubPanel"
        Me.HeaderSubPanel.Size = New System.Drawing.Size(60, 30)
        Me.HeaderSubPanel.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 98)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.TabIndex = 1
        '
        'ShiftPanel
        '
        Me.ShiftPanel.Controls.Add(Me.ShiftVerticalPanel)
        Me.ShiftPanel.Controls.Add(Me.ShiftHorizontalPanel)
        Me.ShiftPanel.Controls.Add(Me.ShiftHeadingLine)
        Me.ShiftPanel.Location = New System.Drawing.Point(10, 124)
        Me.ShiftPanel.Name = "ShiftPanel"
        Me.ShiftPanel.Size = New System.Drawing.Size(110, 146)
        Me.ShiftPanel.TabIndex = 2
        '
        'ShiftVerticalPanel
        '
        Me.ShiftVerticalPanel.Controls.Add(Me.ShiftVerticalSpin)
        Me.ShiftVerticalPanel.Location = New System.Drawing.Point(10, 40)
        Me.ShiftVerticalPanel.Name = "ShiftVerticalPanel"
        Me.ShiftVerticalPanel.Size = New System.Drawing.Size(90, 42)
        Me.ShiftVerticalPanel.TabIndex = 0
        '
        'ShiftVerticalSpin
        '
        Me.ShiftVerticalSpin.Location = New System.Drawing.Point(10, 10)
        Me.ShiftVerticalSpin.Name = "ShiftVerticalSpin"
        Me.ShiftVerticalSpin.Size = New System.Drawing.Size(70, 22)
        Me.ShiftVerticalSpin.TabIndex = 0
        '
        'ShiftHorizontalPanel
        '
        Me.ShiftHorizontalPanel.Controls.Add(Me.ShiftHorizontalSpin)
        Me.ShiftHorizontalPanel.Location = New System.Drawing.Point(10, 88)
        Me.ShiftHorizontalPanel.Name = "ShiftHorizontalPanel"
        Me.ShiftHorizontalPanel.Size = New System.Drawing.Size(90, 42)
        Me.ShiftHorizontalPanel.TabIndex = 1
        '
        'ShiftHorizontalSpin
        '
        Me.ShiftHorizontalSpin.Location = New System.Drawing.Point(10, 10)
        Me.ShiftHorizontalSpin.Name = "ShiftHorizontalSpin"
        Me.ShiftHorizontalSpin.Size = New System.Drawing.Size(70, 22)
        Me.ShiftHorizontalSpin.TabIndex = 0
        '
        'ShiftHeadingLine
        '
        Me.ShiftHeadingLine.Location = New System.Drawing.Point(10, 10)
        Me.ShiftHeadingLine.Name = "ShiftHeadingLine"
        Me.ShiftHeadingLine.Size = New System.Drawing.Size(540, 24)
        Me.ShiftHeadingLine.TabIndex = 2
        '
        'RotationPanel
        '
        Me.RotationPanel.Controls.Add(Me.RotationSpinPanel)
        Me.RotationPanel.Controls.Add(Me.RotationLabel)
        Me.RotationPanel.Controls.Add(Me.RotationHeading)
        Me.RotationPanel.Controls.Add(Me.RotationComboPanel)
        Me.RotationPanel.Location = New System.Drawing.Point(10, 276)
        Me.RotationPanel.Name = "RotationPanel"
        Me.RotationPanel.Size = New System.Drawing.Size(190, 228)
        Me.RotationPanel.TabIndex = 3
        '
        'RotationSpinPanel
        '
        Me.RotationSpinPanel.Controls.Add(Me.RotationSpin)
        Me.RotationSpinPanel.Location = New System.Drawing.Point(10, 40)
        Me.RotationSpinPanel.Name = "RotationSpinPanel"
        Me.RotationSpinPanel.Size = New System.Drawing.Size(90, 42)
        Me.RotationSpinPanel.TabIndex = 0
        '
        'RotationSpin
        '
        Me.RotationSpin.Location = New System.Drawing.Point(10, 10)
        Me.RotationSpin.Name = "RotationSpin"
        Me.RotationSpin.Size = New System.Drawing.Size(70, 22)
        Me.RotationSpin.TabIndex = 0
        '
        'RotationLabel
        '
        Me.RotationLabel.Location = New System.Drawing.Point(10, 88)
        Me.RotationLabel.Name = "RotationLabel"
        Me.RotationLabel.Size = New System.Drawing.Size(110, 20)
        Me.RotationLabel.TabIndex = 1
        '
        'RotationHeading
        '
        Me.RotationHeading.Location = New System.Drawing.Point(10, 10)
        Me.RotationHeading.Name = "RotationHeading"
        Me.RotationHeading.Size = New System.Drawing.Size(540, 24)
        Me.RotationHeading.TabIndex = 2
        '
        'RotationComboPanel
        '
        Me.RotationComboPanel.Controls.Add(Me.RotationCombo)
        Me.RotationComboPanel.Controls.Add(Me.RotationComboLabel)
        Me.RotationComboPanel.Controls.Add(Me.RotationComboHeading)
        Me.RotationComboPanel.Location = New System.Drawing.Point(10, 114)
        Me.RotationComboPanel.Name = "RotationComboPanel"
        Me.RotationComboPanel.Size = New System.Drawing.Size(170, 98)
        Me.RotationComboPanel.TabIndex = 3
        '
        'RotationCombo
        '
        Me.RotationCombo.FormattingEnabled = True
        Me.RotationCombo.Location = New System.Drawing.Point(10, 40)
        Me.RotationCombo.Name = "RotationCombo"
        Me.RotationCombo.Size = New System.Drawing.Size(150, 22)
        Me.RotationCombo.TabIndex = 0
        '
        'RotationComboLabel
        '
        Me.RotationComboLabel.Location = New System.Drawing.Point(10, 68)
        Me.RotationComboLabel.Name = "RotationComboLabel"
        Me.RotationComboLabel.Size = New System.Drawing.Size(110, 20)
        Me.RotationComboLabel.TabIndex = 1
        '
        'RotationComboHeading
        '
        Me.RotationComboHeading.Location = New System.Drawing.Point(10, 10)
        Me.RotationComboHeading.Name = "RotationComboHeading"
        Me.RotationComboHeading.Size = New System.Drawing.Size(540, 24)
        Me.RotationComboHeading.TabIndex = 2
        '
        'LeftPanel
        '
        Me.LeftPanel.Location = New System.Drawing.Point(10, 510)
        Me.LeftPanel.Name = "LeftPanel"
        Me.LeftPanel.Size = New System.Drawing.Size(60, 30)
        Me.LeftPanel.TabIndex = 4
        '
        'RightPanel
        '
        Me.RightPanel.Location = New System.Drawing.Point(10, 546)
        Me.RightPanel.Name = "RightPanel"
        Me.RightPanel.Size = New System.Drawing.Size(60, 30)
        Me.RightPanel.TabIndex = 5
        '
        'HortAlignPanel
        '
        Me.HortAlignPanel.Controls.Add(Me.HortAlignCombo)
        Me.HortAlignPanel.Controls.Add(Me.HortAlignLabel)
        Me.HortAlignPanel.Controls.Add(Me.HortAlignHeading)
        Me.HortAlignPanel.Location = New System.Drawing.Point(10, 582)
        Me.HortAlignPanel.Name = "HortAlignPanel"
        Me.HortAlignPanel.Size = New System.Drawing.Size(286, 72)
        Me.HortAlignPanel.TabIndex = 6
        '
        'HortAlignCombo
        '
        Me.HortAlignCombo.FormattingEnabled = True
        Me.HortAlignCombo.Location = New System.Drawing.Point(126, 40)
        Me.HortAlignCombo.Name = "HortAlignCombo"
        Me.HortAlignCombo.Size = New System.Drawing.Size(150, 22)
        Me.HortAlignCombo.TabIndex = 0
        '
        'HortAlignLabel
        '
        Me.HortAlignLabel.Location = New System.Drawing.Point(10, 40)
        Me.HortAlignLabel.Name = "HortAlignLabel"
        Me.HortAlignLabel.Size = New System.Drawing.Size(110, 20)
        Me.HortAlignLabel.TabIndex = 1
        '
        'HortAlignHeading
        '
        Me.HortAlignHeading.Location = New System.Drawing.Point(10, 10)
        Me.HortAlignHeading.Name = "HortAlignHeading"
        Me.HortAlignHeading.Size = New System.Drawing.Size(540, 24)
        Me.HortAlignHeading.TabIndex = 2
        '
        'MarginPanel
        '
        Me.MarginPanel.Controls.Add(Me.MarginBelowPanel)
        Me.MarginPanel.Controls.Add(Me.MarginHeadingLine)
        Me.MarginPanel.Location = New System.Drawing.Point(10, 660)
        Me.MarginPanel.Name = "MarginPanel"
        Me.MarginPanel.Size = New System.Drawing.Size(226, 134)
        Me.MarginPanel.TabIndex = 7
        '
        'MarginBelowPanel
        '
        Me.MarginBelowPanel.Controls.Add(Me.MarginBelowPanelB)
        Me.MarginBelowPanel.Controls.Add(Me.MarginBelowSpin)
        Me.MarginBelowPanel.Controls.Add(Me.MarginBelowLabel)
        Me.MarginBelowPanel.Location = New System.Drawing.Point(10, 40)
        Me.MarginBelowPanel.Name = "MarginBelowPanel"
        Me.MarginBelowPanel.Size = New System.Drawing.Size(206, 78)
        Me.MarginBelowPanel.TabIndex = 0
        '
        'MarginBelowPanelB
        '
        Me.MarginBelowPanelB.Location = New System.Drawing.Point(10, 10)
        Me.MarginBelowPanelB.Name = "MarginBelowPanelB"
        Me.MarginBelowPanelB.Size = New System.Drawing.Size(60, 30)
        Me.MarginBelowPanelB.TabIndex = 0
        '
        'MarginBelowSpin
        '
        Me.MarginBelowSpin.Location = New System.Drawing.Point(126, 46)
        Me.MarginBelowSpin.Name = "MarginBelowSpin"
        Me.MarginBelowSpin.Size = New System.Drawing.Size(70, 22)
        Me.MarginBelowSpin.TabIndex = 1
        '
        'MarginBelowLabel
        '
        Me.MarginBelowLabel.Location = New System.Drawing.Point(10, 46)
        Me.MarginBelowLabel.Name = "MarginBelowLabel"
        Me.MarginBelowLabel.Size = New System.Drawing.Size(110, 20)
        Me.MarginBelowLabel.TabIndex = 2
        '
        'MarginHeadingLine
        '
        Me.MarginHeadingLine.Location = New System.Drawing.Point(10, 10)
        Me.MarginHeadingLine.Name = "MarginHeadingLine"
        Me.MarginHeadingLine.Size = New System.Drawing.Size(540, 24)
        Me.MarginHeadingLine.TabIndex = 1
        '
        'MarginAbovePanel
        '
        Me.MarginAbovePanel.Controls.Add(Me.MarginAboveLabel)
        Me.MarginAbovePanel.Location = New System.Drawing.Point(10, 800)
        Me.MarginAbovePanel.Name = "MarginAbovePanel"
        Me.MarginAbovePanel.Size = New System.Drawing.Size(110, 68)
        Me.MarginAbovePanel.TabIndex = 8
        '
        'MarginAboveLabel
        '
        Me.MarginAboveLabel.Controls.Add(Me.MarginAboveSpin)
        Me.MarginAboveLabel.Location = New System.Drawing.Point(10, 10)
        Me.MarginAboveLabel.Name = "MarginAboveLabel"
        Me.MarginAboveLabel.Size = New System.Drawing.Size(90, 42)
        Me.MarginAboveLabel.TabIndex = 0
        '
        'MarginAboveSpin
        '
        Me.MarginAboveSpin.Location = New System.Drawing.Point(10, 10)
        Me.MarginAboveSpin.Name = "MarginAboveSpin"
        Me.MarginAboveSpin.Size = New System.Drawing.Size(70, 22)
        Me.MarginAboveSpin.TabIndex = 0
        '
        'LocationPanel
        '
        Me.LocationPanel.Controls.Add(Me.LocationHPanel)
        Me.LocationPanel.Controls.Add(Me.LocationVPanel)
        Me.LocationPanel.Controls.Add(Me.LocationSubPanel)
        Me.LocationPanel.Controls.Add(Me.LocationTextLabel)
        Me.LocationPanel.Location = New System.Drawing.Point(10, 874)
        Me.LocationPanel.Name = "LocationPanel"
        Me.LocationPanel.Size = New System.Drawing.Size(306, 202)
        Me.LocationPanel.TabIndex = 9
        '
        'LocationHPanel
        '
        Me.LocationHPanel.Controls.Add(Me.LocationHLabel)
        Me.LocationHPanel.Controls.Add(Me.LocationHeading)
        Me.LocationHPanel.Controls.Add(Me.LocationHText)
        Me.LocationHPanel.Location = New System.Drawing.Point(10, 10)
        Me.LocationHPanel.Name = "LocationHPanel"
        Me.LocationHPanel.Size = New System.Drawing.Size(286, 72)
        Me.LocationHPanel.TabIndex = 0
        '
        'LocationHLabel
        '
        Me.LocationHLabel.Location = New System.Drawing.Point(10, 40)
        Me.LocationHLabel.Name = "LocationHLabel"
        Me.LocationHLabel.Size = New System.Drawing.Size(110, 20)
        Me.LocationHLabel.TabIndex = 0
        '
        'LocationHeading
        '
        Me.LocationHeading.Location = New System.Drawing.Point(10, 10)
        Me.LocationHeading.Name = "LocationHeading"
        Me.LocationHeading.Size = New System.Drawing.Size(540, 24)
        Me.LocationHeading.TabIndex = 1
        '
        'LocationHText
        '
        Me.LocationHText.Location = New System.Drawing.Point(126, 40)
        Me.LocationHText.Name = "LocationHText"
        Me.LocationHText.Size = New System.Drawing.Size(150, 22)
        Me.LocationHText.TabIndex = 2
        '
        'LocationVPanel
        '
        Me.LocationVPanel.Controls.Add(Me.LocationVLabel)
        Me.LocationVPanel.Controls.Add(Me.LocationVText)
        Me.LocationVPanel.Location = New System.Drawing.Point(10, 88)
        Me.LocationVPanel.Name = "LocationVPanel"
        Me.LocationVPanel.Size = New System.Drawing.Size(286, 42)
        Me.LocationVPanel.TabIndex = 1
        '
        'LocationVLabel
        '
        Me.LocationVLabel.Location = New System.Drawing.Point(10, 10)
        Me.LocationVLabel.Name = "LocationVLabel"
        Me.LocationVLabel.Size = New System.Drawing.Size(110, 20)
        Me.LocationVLabel.TabIndex = 0
        '
        'LocationVText
        '
        Me.LocationVText.Location = New System.Drawing.Point(126, 10)
        Me.LocationVText.Name = "LocationVText"
        Me.LocationVText.Size = New System.Drawing.Size(150, 22)
        Me.LocationVText.TabIndex = 1
        '
        'LocationSubPanel
        '
        Me.LocationSubPanel.Location = New System.Drawing.Point(10, 136)
        Me.LocationSubPanel.Name = "LocationSubPanel"
        Me.LocationSubPanel.Size = New System.Drawing.Size(60, 30)
        Me.LocationSubPanel.TabIndex = 2
        '
        'LocationTextLabel
        '
        Me.LocationTextLabel.Location = New System.Drawing.Point(10, 172)
        Me.LocationTextLabel.Name = "LocationTextLabel"
        Me.LocationTextLabel.Size = New System.Drawing.Size(110, 20)
        Me.LocationTextLabel.TabIndex = 3
        '
        'TextLayoutFrm2
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(348, 900)
        Me.Controls.Add(Me.FormBackPanel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TextLayoutFrm2"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.MarginBelowSpin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LocationSubPanel.ResumeLayout(False)
        Me.LocationPanel.ResumeLayout(False)
        Me.MarginBelowPanelB.ResumeLayout(False)
        Me.RotationComboPanel.ResumeLayout(False)
        Me.MarginAbovePanel.ResumeLayout(False)
        Me.MarginPanel.ResumeLayout(False)
        Me.RotationSpinPanel.ResumeLayout(False)
        CType(Me.RotationSpin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LocationVPanel.ResumeLayout(False)
        Me.LocationHPanel.ResumeLayout(False)
        Me.HortAlignPanel.ResumeLayout(False)
        Me.RightPanel.ResumeLayout(False)
        Me.LeftPanel.ResumeLayout(False)
        Me.MarginBelowPanel.ResumeLayout(False)
        CType(Me.MarginAboveSpin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MarginAboveLabel.ResumeLayout(False)
        Me.RotationPanel.ResumeLayout(False)
        Me.ShiftHorizontalPanel.ResumeLayout(False)
        Me.ShiftVerticalPanel.ResumeLayout(False)
        Me.ShiftPanel.ResumeLayout(False)
        CType(Me.ShiftHorizontalSpin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ShiftVerticalSpin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HeaderSubPanel.ResumeLayout(False)
        Me.HeaderPanel.ResumeLayout(False)
        Me.BlueBorderBottom.ResumeLayout(False)
        Me.BlueBorderTop.ResumeLayout(False)
        Me.FormBackPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents BlueBorderTop As GALVITRO2.PanelBlueBorder
    Friend WithEvents BlueBorderBottom As GALVITRO2.PanelBlueBorder
    Friend WithEvents HeaderPanel As GALVITRO2.PanelNC
    Friend WithEvents HeaderLabel As GALVITRO2.LabelNC
    Friend WithEvents HeaderSubPanel As GALVITRO2.PanelNC
    Friend WithEvents CloseButton As GALVITRO2.ButtonNC
    Friend WithEvents ApplyButton As GALVITRO2.ButtonNC
    Friend WithEvents ShiftVerticalSpin As GALVITRO2.SpinBoxNC
    Friend WithEvents ShiftHorizontalSpin As GALVITRO2.SpinBoxNC
    Friend WithEvents Label2 As GALVITRO2.LabelNC
    Friend WithEvents ShiftPanel As GALVITRO2.PanelNC
    Friend WithEvents ShiftVerticalPanel As GALVITRO2.PanelNC
    Friend WithEvents ShiftHorizontalPanel As GALVITRO2.PanelNC
    Friend WithEvents RotationPanel As GALVITRO2.PanelNC
    Friend WithEvents MarginAboveLabel As GALVITRO2.PanelNC
    Friend WithEvents MarginAboveSpin As GALVITRO2.SpinBoxNC
    Friend WithEvents MarginBelowPanel As GALVITRO2.PanelNC
    Friend WithEvents ShiftHeadingLine As GALVITRO2.HeadingUnderline
    Friend WithEvents MarginHeadingLine As GALVITRO2.HeadingUnderline
    Friend WithEvents LeftPanel As GALVITRO2.PanelNC
    Friend WithEvents RightPanel As GALVITRO2.PanelNC
    Friend WithEvents HortAlignCombo As GALVITRO2.ComboBoxNC
    Friend WithEvents HortAlignPanel As GALVITRO2.PanelNC
    Friend WithEvents HortAlignLabel As GALVITRO2.LabelNC
    Friend WithEvents HortAlignHeading As GALVITRO2.HeadingUnderline
    Friend WithEvents LocationHPanel As GALVITRO2.PanelNC
    Friend WithEvents LocationVPanel As GALVITRO2.PanelNC
    Friend WithEvents RotationSpin As GALVITRO2.SpinBoxNC
    Friend WithEvents RotationSpinPanel As GALVITRO2.PanelNC
    Friend WithEvents RotationLabel As GALVITRO2.LabelNC
    Friend WithEvents RotationHeading As GALVITRO2.HeadingUnderline
    Friend WithEvents MarginPanel As GALVITRO2.PanelNC
    Friend WithEvents MarginAbovePanel As GALVITRO2.PanelNC
    Friend WithEvents RotationCombo As GALVITRO2.ComboBoxNC
    Friend WithEvents RotationComboPanel As GALVITRO2.PanelNC
    Friend WithEvents RotationComboLabel As GALVITRO2.LabelNC
    Friend WithEvents RotationComboHeading As GALVITRO2.HeadingUnderline
    Friend WithEvents MarginBelowPanelB As GALVITRO2.PanelNC
    Friend WithEvents LocationPanel As GALVITRO2.PanelNC
    Friend WithEvents LocationSubPanel As GALVITRO2.PanelNC
    Friend WithEvents LocationHLabel As GALVITRO2.LabelNC
    Friend WithEvents LocationVLabel As GALVITRO2.LabelNC
    Friend WithEvents LocationHeading As GALVITRO2.HeadingUnderline
    Friend WithEvents LocationHText As GALVITRO2.TextBoxNC
    Friend WithEvents LocationVText As GALVITRO2.TextBoxNC
    Friend WithEvents LocationTextLabel As GALVITRO2.LabelNC
    Friend WithEvents MarginBelowSpin As GALVITRO2.SpinBoxNC
    Friend WithEvents MarginBelowLabel As GALVITRO2.LabelNC
End Class
