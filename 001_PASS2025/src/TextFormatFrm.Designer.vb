<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class TextFormatFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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

    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
    Friend WithEvents SubtitleLabel As GALVITRO2.LabelNC
    Friend WithEvents FontNameComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents FontNameLabel As GALVITRO2.LabelNC
    Friend WithEvents FontSizeLabel As GALVITRO2.LabelNC
    Friend WithEvents FontSizeSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents ColorSplitButton As GALVITRO2.SplitButton
    Friend WithEvents MainBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents ColorBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents SecondBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents OkButton As GALVITRO2.ButtonNC
    Friend WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents OptionsPanel As GALVITRO2.PanelNC
    Friend WithEvents PreviewLabel As GALVITRO2.LabelNC
    Friend WithEvents SampleLabel As GALVITRO2.LabelNC
    Friend WithEvents PreviewBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents FontBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents SizePanel As GALVITRO2.PanelNC
    Friend WithEvents TransparencyPanel As GALVITRO2.PanelNC
    Friend WithEvents Label2 As GALVITRO2.LabelNC
    Friend WithEvents BoldCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents ItalicCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents UnderlineCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents TransparencyLabel As GALVITRO2.LabelNC
    Friend WithEvents ColorPanel As GALVITRO2.PanelNC
    Friend WithEvents ColorLabel As GALVITRO2.LabelNC
    Friend WithEvents TransparencySpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents PreviewPanel As System.Windows.Forms.Panel
    Friend WithEvents FontHeadingUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents SampleContainerPanel As System.Windows.Forms.Panel
    Friend WithEvents ColorHeadingUnderline As GALVITRO2.HeadingUnderline
End Class
