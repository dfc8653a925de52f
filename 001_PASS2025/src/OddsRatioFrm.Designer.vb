<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OddsRatioFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents P1Label As GALVITRO2.LabelNC
    Friend WithEvents P1TextBox As GALVITRO2.TextBoxNC
    Friend WithEvents P2Label As GALVITRO2.LabelNC
    Friend WithEvents P2TextBox As GALVITRO2.TextBoxNC
    Friend WithEvents DifferenceLabel As GALVITRO2.LabelNC
    Friend WithEvents DifferenceBox As GALVITRO2.TextBoxNC
    Friend WithEvents RatioLabel As GALVITRO2.LabelNC
    Friend WithEvents RatioBox As GALVITRO2.TextBoxNC
    Friend WithEvents OddsRatioLabel As GALVITRO2.LabelNC
    Friend WithEvents OddsRatioBox As GALVITRO2.TextBoxNC
    Friend WithEvents LogOddsRatioLabel As GALVITRO2.LabelNC
    Friend WithEvents LogOddsRatioBox As GALVITRO2.TextBoxNC
    Friend WithEvents CloseButton As GALVITRO2.ButtonNC

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.P1Label = New GALVITRO2.LabelNC()
        Me.P1TextBox = New GALVITRO2.TextBoxNC()
        Me.P2Label = New GALVITRO2.LabelNC()
        Me.P2TextBox = New GALVITRO2.TextBoxNC()
        Me.DifferenceLabel = New GALVITRO2.LabelNC()
        Me.DifferenceBox = New GALVITRO2.TextBoxNC()
        Me.RatioLabel = New GALVITRO2.LabelNC()
        Me.RatioBox = New GALVITRO2.TextBoxNC()
        Me.OddsRatioLabel = New GALVITRO2.LabelNC()
        Me.OddsRatioBox = New GALVITRO2.TextBoxNC()
        Me.LogOddsRatioLabel = New GALVITRO2.LabelNC()
        Me.LogOddsRatioBox = New GALVITRO2.TextBoxNC()
        Me.CloseButton = New GALVITRO2.ButtonNC()
        Me.SuspendLayout()
        '
        'P1Label
        '
        Me.P1Label.AutoSize = True
        Me.P1Label.Location = New System.Drawing.Point(12, 15)
        Me.P1Label.Text = "P1"
        Me.P1Label.Name = "P1Label"
        Me.P1Label.TabIndex = 0
        '
        'P1TextBox
        '
        Me.P1TextBox.Location = New System.Drawing.Point(120, 12)
        Me.P1TextBox.Size = New System.Drawing.Size(160, 20)
        Me.P1TextBox.Name = "P1TextBox"
        Me.P1TextBox.TabIndex = 1
        '
        'P2Label
        '
        Me.P2Label.AutoSize = True
        Me.P2Label.Location = New System.Drawing.Point(12, 45)
        Me.P2Label.Text = "P2"
        Me.P2Label.Name = "P2Label"
        Me.P2Label.TabIndex = 2
        '
        'P2TextBox
        '
        Me.P2TextBox.Location = New System.Drawing.Point(120, 42)
        Me.P2TextBox.Size = New System.Drawing.Size(160, 20)
        Me.P2TextBox.Name = "P2TextBox"
        Me.P2TextBox.TabIndex = 3
        '
        'DifferenceLabel
        '
        Me.DifferenceLabel.AutoSize = True
        Me.DifferenceLabel.Location = New System.Drawing.Point(12, 75)
        Me.DifferenceLabel.Text = "P2 - P1"
        Me.DifferenceLabel.Name = "DifferenceLabel"
        Me.DifferenceLabel.TabIndex = 4
        '
        'DifferenceBox
        '
        Me.DifferenceBox.Location = New System.Drawing.Point(120, 72)
        Me.DifferenceBox.Size = New System.Drawing.Size(160, 20)
        Me.DifferenceBox.ReadOnly = True
        Me.DifferenceBox.Name = "DifferenceBox"
        Me.DifferenceBox.TabIndex = 5
        '
        'RatioLabel
        '
        Me.RatioLabel.AutoSize = True
        Me.RatioLabel.Location = New System.Drawing.Point(12, 105)
        Me.RatioLabel.Text = "P2 / P1"
        Me.RatioLabel.Name = "RatioLabel"
        Me.RatioLabel.TabIndex = 6
        '
        'RatioBox
        '
        Me.RatioBox.Location = New System.Drawing.Point(120, 102)
        Me.RatioBox.Size = New System.Drawing.Size(160, 20)
        Me.RatioBox.ReadOnly = True
        Me.RatioBox.Name = "RatioBox"
        Me.RatioBox.TabIndex = 7
        '
        'OddsRatioLabel
        '
        Me.OddsRatioLabel.AutoSize = True
        Me.OddsRatioLabel.Location = New System.Drawing.Point(12, 135)
        Me.OddsRatioLabel.Text = "Odds Ratio"
        Me.OddsRatioLabel.Name = "OddsRatioLabel"
        Me.OddsRatioLabel.TabIndex = 8
        '
        'OddsRatioBox
        '
        Me.OddsRatioBox.Location = New System.Drawing.Point(120, 132)
        Me.OddsRatioBox.Size = New System.Drawing.Size(160, 20)
        Me.OddsRatioBox.Name = "OddsRatioBox"
        Me.OddsRatioBox.TabIndex = 9
        '
        'LogOddsRatioLabel
        '
        Me.LogOddsRatioLabel.AutoSize = True
        Me.LogOddsRatioLabel.Location = New System.Drawing.Point(12, 165)
        Me.LogOddsRatioLabel.Text = "Log Odds Ratio"
        Me.LogOddsRatioLabel.Name = "LogOddsRatioLabel"
        Me.LogOddsRatioLabel.TabIndex = 10
        '
        'LogOddsRatioBox
        '
        Me.LogOddsRatioBox.Location = New System.Drawing.Point(120, 162)
        Me.LogOddsRatioBox.Size = New System.Drawing.Size(160, 20)
        Me.LogOddsRatioBox.ReadOnly = True
        Me.LogOddsRatioBox.Name = "LogOddsRatioBox"
        Me.LogOddsRatioBox.TabIndex = 11
        '
        'CloseButton
        '
        Me.CloseButton.Location = New System.Drawing.Point(205, 188)
        Me.CloseButton.Size = New System.Drawing.Size(75, 23)
        Me.CloseButton.Text = "Close"
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.TabIndex = 12
        '
        'OddsRatioFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(300, 220)
        Me.Controls.Add(Me.P1Label)
        Me.Controls.Add(Me.P1TextBox)
        Me.Controls.Add(Me.P2Label)
        Me.Controls.Add(Me.P2TextBox)
        Me.Controls.Add(Me.DifferenceLabel)
        Me.Controls.Add(Me.DifferenceBox)
        Me.Controls.Add(Me.RatioLabel)
        Me.Controls.Add(Me.RatioBox)
        Me.Controls.Add(Me.OddsRatioLabel)
        Me.Controls.Add(Me.OddsRatioBox)
        Me.Controls.Add(Me.LogOddsRatioLabel)
        Me.Controls.Add(Me.LogOddsRatioBox)
        Me.Controls.Add(Me.CloseButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "OddsRatioFrm"
        Me.Text = "Proportions - 2 Sample"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
