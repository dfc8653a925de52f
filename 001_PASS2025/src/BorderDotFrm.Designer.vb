<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BorderDotFrm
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
    Friend WithEvents TopBarPanel As GALVITRO2.PanelNC
    Friend WithEvents LeftPanel As GALVITRO2.PanelNC
    Friend WithEvents RightPanel As GALVITRO2.PanelNC
    Friend WithEvents ApplyButton As GALVITRO2.ButtonNC
    Friend Shadows WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents ThicknessSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
    Friend WithEvents ValueLabel As GALVITRO2.LabelNC
    Friend WithEvents UnitLabel As GALVITRO2.LabelNC
    Friend WithEvents HintLabel As GALVITRO2.LabelNC
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents ContentHeading As GALVITRO2.HeadingUnderline
    Friend WithEvents SettingsPanel As GALVITRO2.PanelNC
    Friend WithEvents WidthSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents HeightSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents StylePanel As GALVITRO2.PanelNC
    Friend WithEvents StyleSplitButton As GALVITRO2.SplitButton
    Friend WithEvents StyleLabel As GALVITRO2.LabelNC
    Friend WithEvents GapSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents ShowGridCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents GridPanel As GALVITRO2.PanelNC
    Friend WithEvents GridSplitButton As GALVITRO2.SplitButton
    Friend WithEvents SnapCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents OffsetSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents OffsetLabel As GALVITRO2.LabelNC
    Friend WithEvents SecondOffsetSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents Label2 As GALVITRO2.LabelNC
    Friend WithEvents CountSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents CountLabel As GALVITRO2.LabelNC
    Friend WithEvents ModeComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents ModeLabel As GALVITRO2.LabelNC
    Friend WithEvents ModePanel As GALVITRO2.PanelNC
    Friend WithEvents ModeSplitButton As GALVITRO2.SplitButton
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
    Friend WithEvents FooterHeading As GALVITRO2.HeadingUnderline
    Friend WithEvents FooterLabel As GALVITRO2.LabelNC
    Friend WithEvents FooterComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents ScaleLabel As GALVITRO2.LabelNC
    Friend WithEvents ScaleComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents ScaleUnitLabel As GALVITRO2.LabelNC
    Friend WithEvents EnableCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents SplitContainerMain As System.Windows.Forms.SplitContainer
    Friend WithEvents NotesBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents RichTextBox_Notes As System.Windows.Forms.RichTextBox
    Friend WithEvents NotesHeading As GALVITRO2.HeadingUnderline
    Friend WithEvents SidePanelOne As GALVITRO2.PanelNC
    Friend WithEvents SidePanelTwo As GALVITRO2.PanelNC
    Friend WithEvents SidePanelThree As GALVITRO2.PanelNC
End Class
