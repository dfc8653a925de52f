<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BorderDTraceFrm2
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

    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents BlueBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents TopPanel As GALVITRO2.PanelNC
    Friend WithEvents MiddlePanel As GALVITRO2.PanelNC
    Friend WithEvents TopLabel As GALVITRO2.LabelNC
    Friend WithEvents TopCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents LeftPanel As GALVITRO2.PanelNC
    Friend WithEvents LeftSplitButton As GALVITRO2.SplitButton
    Friend WithEvents LeftLabel As GALVITRO2.LabelNC
    Friend WithEvents RightSplitButton As GALVITRO2.SplitButton
    Friend WithEvents RightLabel As GALVITRO2.LabelNC
    Friend WithEvents RightSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents RightCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents LeftSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents CenterSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents CenterPanel As GALVITRO2.PanelNC
    Friend WithEvents Label2 As GALVITRO2.LabelNC
    Friend WithEvents HeadingUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents FillPanel As GALVITRO2.PanelNC
    Friend WithEvents FillSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents FillLabel As GALVITRO2.LabelNC
    Friend WithEvents FrameSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents FrameLabel As GALVITRO2.LabelNC
    Friend WithEvents FramePanel As GALVITRO2.PanelNC
    Friend WithEvents FrameSplitButton As GALVITRO2.SplitButton
    Friend WithEvents FrameSplitLabel As GALVITRO2.LabelNC
    Friend WithEvents PlotSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents PlotCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents PlotSplitButton As GALVITRO2.SplitButton
    Friend WithEvents PlotEnableCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents PlotSpinBoxAlt As GALVITRO2.SpinBoxNC
    Friend WithEvents PlotHeadingUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents PlotLabel As GALVITRO2.LabelNC
    Friend WithEvents PlotPanel As GALVITRO2.PanelNC
    Friend WithEvents OkButton As GALVITRO2.ButtonNC
    Friend WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents LowerPanel As GALVITRO2.PanelNC
    Friend WithEvents LowerRightPanel As GALVITRO2.PanelNC
    Friend WithEvents LowerLabel As GALVITRO2.LabelNC
    Friend WithEvents LowerHeadingUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents LineTypeComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents LineWidthComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents LineLabel As GALVITRO2.LabelNC
    Friend WithEvents ColorComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents ColorLabel As GALVITRO2.LabelNC
    Friend WithEvents ShowGridCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents ShowAxisCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents ShowLegendCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents StyleComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents StyleLabel As GALVITRO2.LabelNC
    Friend WithEvents MainSplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents NotesBlueBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents NotesPanel As GALVITRO2.PanelNC
    Friend WithEvents RichTextBox_Notes As System.Windows.Forms.RichTextBox
End Class
