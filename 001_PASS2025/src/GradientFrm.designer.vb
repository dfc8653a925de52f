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
