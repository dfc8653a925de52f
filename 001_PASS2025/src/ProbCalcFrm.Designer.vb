<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProbCalcFrm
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

    Friend WithEvents DistributionList As GALVITRO2.ComboBoxNC
    Friend WithEvents ParmLabel1 As GALVITRO2.LabelNC
    Friend WithEvents ParmBox1 As GALVITRO2.TextBoxNC
    Friend WithEvents ParmLabel2 As GALVITRO2.LabelNC
    Friend WithEvents ParmBox2 As GALVITRO2.TextBoxNC
    Friend WithEvents RegInLabel As GALVITRO2.LabelNC
    Friend WithEvents RegInBox As GALVITRO2.TextBoxNC
    Friend WithEvents RegOutLabel1 As GALVITRO2.LabelNC
    Friend WithEvents RegOutBox1 As GALVITRO2.TextBoxNC
    Friend WithEvents RegOutLabel2 As GALVITRO2.LabelNC
    Friend WithEvents RegOutBox2 As GALVITRO2.TextBoxNC
    Friend WithEvents InvInLabel As GALVITRO2.LabelNC
    Friend WithEvents InvInBox As GALVITRO2.TextBoxNC
    Friend WithEvents InvOutLabel As GALVITRO2.LabelNC
    Friend WithEvents InvOutBox As GALVITRO2.TextBoxNC
    Friend WithEvents CloseButton As GALVITRO2.ButtonNC

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.DistributionList = New GALVITRO2.ComboBoxNC()
        Me.ParmLabel1 = New GALVITRO2.LabelNC()
        Me.ParmBox1 = New GALVITRO2.TextBoxNC()
        Me.ParmLabel2 = New GALVITRO2.LabelNC()
        Me.ParmBox2 = New GALVITRO2.TextBoxNC()
        Me.RegInLabel = New GALVITRO2.LabelNC()
        Me.RegInBox = New GALVITRO2.TextBoxNC()
        Me.RegOutLabel1 = New GALVITRO2.LabelNC()
        Me.RegOutBox1 = New GALVITRO2.TextBoxNC()
        Me.RegOutLabel2 = New GALVITRO2.LabelNC()
        Me.RegOutBox2 = New GALVITRO2.TextBoxNC()
        Me.InvInLabel = New GALVITRO2.LabelNC()
        Me.InvInBox = New GALVITRO2.TextBoxNC()
        Me.InvOutLabel = New GALVITRO2.LabelNC()
        Me.InvOutBox = New GALVITRO2.TextBoxNC()
        Me.CloseButton = New GALVITRO2.ButtonNC()
        Me.SuspendLayout()
        '
        'DistributionList
        '
        Me.DistributionList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DistributionList.Location = New System.Drawing.Point(12, 12)
        Me.DistributionList.Size = New System.Drawing.Size(296, 22)
        Me.DistributionList.Name = "DistributionList"
        Me.DistributionList.TabIndex = 0
        '
        'ParmLabel1
        '
        Me.ParmLabel1.AutoSize = True
        Me.ParmLabel1.Location = New System.Drawing.Point(12, 48)
        Me.ParmLabel1.Name = "ParmLabel1"
        Me.ParmLabel1.TabIndex = 1
        '
        'ParmBox1
        '
        Me.ParmBox1.Location = New System.Drawing.Point(160, 45)
        Me.ParmBox1.Size = New System.Drawing.Size(148, 22)
        Me.ParmBox1.Name = "ParmBox1"
        Me.ParmBox1.TabIndex = 2
        '
        'ParmLabel2
        '
        Me.ParmLabel2.AutoSize = True
        Me.ParmLabel2.Location = New System.Drawing.Point(12, 78)
        Me.ParmLabel2.Name = "ParmLabel2"
        Me.ParmLabel2.TabIndex = 3
        '
        'ParmBox2
        '
        Me.ParmBox2.Location = New System.Drawing.Point(160, 75)
        Me.ParmBox2.Size = New System.Drawing.Size(148, 22)
        Me.ParmBox2.Name = "ParmBox2"
        Me.ParmBox2.TabIndex = 4
        '
        'RegInLabel
        '
        Me.RegInLabel.AutoSize = True
        Me.RegInLabel.Location = New System.Drawing.Point(12, 108)
        Me.RegInLabel.Name = "RegInLabel"
        Me.RegInLabel.TabIndex = 5
        '
        'RegInBox
        '
        Me.RegInBox.Location = New System.Drawing.Point(160, 105)
        Me.RegInBox.Size = New System.Drawing.Size(148, 22)
        Me.RegInBox.Name = "RegInBox"
        Me.RegInBox.TabIndex = 6
        '
        'RegOutLabel1
        '
        Me.RegOutLabel1.AutoSize = True
        Me.RegOutLabel1.Location = New System.Drawing.Point(12, 138)
        Me.RegOutLabel1.Name = "RegOutLabel1"
        Me.RegOutLabel1.TabIndex = 7
        '
        'RegOutBox1
        '
        Me.RegOutBox1.Location = New System.Drawing.Point(160, 135)
        Me.RegOutBox1.Size = New System.Drawing.Size(148, 22)
        Me.RegOutBox1.ReadOnly = True
        Me.RegOutBox1.Name = "RegOutBox1"
        Me.RegOutBox1.TabIndex = 8
        '
        'RegOutLabel2
        '
        Me.RegOutLabel2.AutoSize = True
        Me.RegOutLabel2.Location = New System.Drawing.Point(12, 168)
        Me.RegOutLabel2.Name = "RegOutLabel2"
        Me.RegOutLabel2.TabIndex = 9
        '
        'RegOutBox2
        '
        Me.RegOutBox2.Location = New System.Drawing.Point(160, 165)
        Me.RegOutBox2.Size = New System.Drawing.Size(148, 22)
        Me.RegOutBox2.ReadOnly = True
        Me.RegOutBox2.Name = "RegOutBox2"
        Me.RegOutBox2.TabIndex = 10
        '
        'InvInLabel
        '
        Me.InvInLabel.AutoSize = True
        Me.InvInLabel.Location = New System.Drawing.Point(12, 198)
        Me.InvInLabel.Name = "InvInLabel"
        Me.InvInLabel.TabIndex = 11
        '
        'InvInBox
        '
        Me.InvInBox.Location = New System.Drawing.Point(160, 195)
        Me.InvInBox.Size = New System.Drawing.Size(148, 22)
        Me.InvInBox.Name = "InvInBox"
        Me.InvInBox.TabIndex = 12
        '
        'InvOutLabel
        '
        Me.InvOutLabel.AutoSize = True
        Me.InvOutLabel.Location = New System.Drawing.Point(12, 228)
        Me.InvOutLabel.Name = "InvOutLabel"
        Me.InvOutLabel.TabIndex = 13
        '
        'InvOutBox
        '
        Me.InvOutBox.Location = New System.Drawing.Point(160, 225)
        Me.InvOutBox.Size = New System.Drawing.Size(148, 22)
        Me.InvOutBox.ReadOnly = True
        Me.InvOutBox.Name = "InvOutBox"
        Me.InvOutBox.TabIndex = 14
        '
        'CloseButton
        '
        Me.CloseButton.Location = New System.Drawing.Point(233, 265)
        Me.CloseButton.Size = New System.Drawing.Size(75, 23)
        Me.CloseButton.Text = "Close"
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.TabIndex = 15
        '
        'ProbCalcFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(320, 300)
        Me.Controls.Add(Me.DistributionList)
        Me.Controls.Add(Me.ParmLabel1)
        Me.Controls.Add(Me.ParmBox1)
        Me.Controls.Add(Me.ParmLabel2)
        Me.Controls.Add(Me.ParmBox2)
        Me.Controls.Add(Me.RegInLabel)
        Me.Controls.Add(Me.RegInBox)
        Me.Controls.Add(Me.RegOutLabel1)
        Me.Controls.Add(Me.RegOutBox1)
        Me.Controls.Add(Me.RegOutLabel2)
        Me.Controls.Add(Me.RegOutBox2)
        Me.Controls.Add(Me.InvInLabel)
        Me.Controls.Add(Me.InvInBox)
        Me.Controls.Add(Me.InvOutLabel)
        Me.Controls.Add(Me.InvOutBox)
        Me.Controls.Add(Me.CloseButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "ProbCalcFrm"
        Me.Text = "Probability Calculator"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
