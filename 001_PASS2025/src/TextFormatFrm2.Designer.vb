<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TextFormatFrm2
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

    Friend WithEvents FontNameLabel As GALVITRO2.LabelNC
    Friend WithEvents FontSizeLabel As GALVITRO2.LabelNC
    Friend WithEvents FontNameBox As GALVITRO2.ComboBoxNC
    Friend WithEvents FontSizeCaption As GALVITRO2.LabelNC
    Friend WithEvents ColorCaption As GALVITRO2.LabelNC
    Friend WithEvents FontSizeSpin As GALVITRO2.SpinBoxNC
    Friend WithEvents ColorButton As GALVITRO2.SplitButton
    Friend WithEvents LeftFormBack As GALVITRO2.PanelFormBack
    Friend WithEvents LeftBlueBorder As GALVITRO2.PanelBlueBorder
    Friend WithEvents RightFormBack As GALVITRO2.PanelFormBack
    Friend WithEvents OkButton As GALVITRO2.ButtonNC
    Friend WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents ButtonPanel As GALVITRO2.PanelNC
    Friend WithEvents PreviewCaption As GALVITRO2.LabelNC
    Friend WithEvents SampleCaption As GALVITRO2.LabelNC
    Friend WithEvents PreviewBlueBorder As GALVITRO2.PanelBlueBorder
    Friend WithEvents SampleBlueBorder As GALVITRO2.PanelBlueBorder
    Friend WithEvents PreviewPanel As GALVITRO2.PanelNC
    Friend WithEvents SamplePanel As GALVITRO2.PanelNC
    Friend WithEvents Label2 As GALVITRO2.LabelNC
    Friend WithEvents BoldCheck As GALVITRO2.CheckBoxNC
    Friend WithEvents ItalicCheck As GALVITRO2.CheckBoxNC
    Friend WithEvents UnderlineCheck As GALVITRO2.CheckBoxNC
    Friend WithEvents TransparencyCaption As GALVITRO2.LabelNC
    Friend WithEvents TransparencyPanel As GALVITRO2.PanelNC
    Friend WithEvents TransparencyLabel As GALVITRO2.LabelNC
    Friend WithEvents TransparencySpin As GALVITRO2.SpinBoxNC
    Friend WithEvents LeftPanel As System.Windows.Forms.Panel
    Friend WithEvents LeftHeadingUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents RightPanel As System.Windows.Forms.Panel
    Friend WithEvents RightHeadingUnderline As GALVITRO2.HeadingUnderline
End Class
