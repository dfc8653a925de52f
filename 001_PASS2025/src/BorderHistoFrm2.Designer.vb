<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BorderHistoFrm2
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

    Friend WithEvents PanelFormBack1 As GALVITRO2.PanelFormBack
    Friend WithEvents PanelBlueBorder1 As GALVITRO2.PanelBlueBorder
    Friend WithEvents PanelNC1 As GALVITRO2.PanelNC
    Friend WithEvents PanelNC2 As GALVITRO2.PanelNC
    Friend WithEvents PanelNC4 As GALVITRO2.PanelNC

    Friend WithEvents CheckBoxNC_Ghost As GALVITRO2.CheckBoxNC
    Friend WithEvents HeadingUnderline2 As GALVITRO2.HeadingUnderline
    Friend WithEvents PanelNC3 As GALVITRO2.PanelNC
    Friend WithEvents SpinBoxNC_Rotate As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelNC8 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNC_Depth As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelNC9 As GALVITRO2.LabelNC
    Friend WithEvents PanelNC9 As GALVITRO2.PanelNC
    Friend WithEvents SplitButton2 As GALVITRO2.SplitButton
    Friend WithEvents LabelNC10 As GALVITRO2.LabelNC
    Friend WithEvents CheckBoxNC5 As GALVITRO2.CheckBoxNC
    Friend WithEvents PanelNC5 As GALVITRO2.PanelNC
    Friend WithEvents SplitButton3 As GALVITRO2.SplitButton
    Friend WithEvents LabelNC11 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNC_Depth2 As GALVITRO2.SpinBoxNC
    Friend WithEvents CheckBoxNC6 As GALVITRO2.CheckBoxNC
    Friend WithEvents SplitButton_PlotFill As GALVITRO2.SplitButton
    Friend WithEvents CheckBoxNC_Outline As GALVITRO2.CheckBoxNC
    Friend WithEvents SpinBoxNC_BorderWidth As GALVITRO2.SpinBoxNC
    Friend WithEvents HeadingUnderline3 As GALVITRO2.HeadingUnderline
    Friend WithEvents LabelNC14 As GALVITRO2.LabelNC
    Friend WithEvents PanelNC6 As GALVITRO2.PanelNC
    Friend WithEvents ButtonNC5 As GALVITRO2.ButtonNC
    Friend WithEvents ButtonNC6 As GALVITRO2.ButtonNC
    Friend WithEvents ComboBoxNC4 As GALVITRO2.ComboBoxNC
    Friend WithEvents PanelNC7 As GALVITRO2.PanelNC
    Friend WithEvents SplitButton_BorderFill As GALVITRO2.SplitButton
    Friend WithEvents LabelNC15 As GALVITRO2.LabelNC
    Friend WithEvents SpinBoxNC_Depth3 As GALVITRO2.SpinBoxNC
    Friend WithEvents Label2 As GALVITRO2.LabelNC
    Friend WithEvents PanelNC8 As GALVITRO2.PanelNC
    Friend WithEvents LabelNC18 As GALVITRO2.LabelNC
    Friend WithEvents HeadingUnderline4 As GALVITRO2.HeadingUnderline
    Friend WithEvents ComboBoxNC_TextStyle As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelNC1 As GALVITRO2.LabelNC
    Friend WithEvents ComboBoxNC_Alpha As GALVITRO2.ComboBoxNC
    Friend WithEvents ComboBoxNC_Numeric As GALVITRO2.ComboBoxNC
    Friend WithEvents CheckBoxNC_Log As GALVITRO2.CheckBoxNC
    Friend WithEvents LabelNC_Log As GALVITRO2.LabelNC
    Friend WithEvents CheckBoxNC2 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxNC_Discrete As GALVITRO2.CheckBoxNC
    Friend WithEvents SplitContainer2 As Global.System.Windows.Forms.SplitContainer
    Friend WithEvents PanelBlueBorder2 As GALVITRO2.PanelBlueBorder
    Friend WithEvents PanelNC10 As GALVITRO2.PanelNC
    Friend WithEvents RichTextBox_Notes As System.Windows.Forms.RichTextBox
End Class
