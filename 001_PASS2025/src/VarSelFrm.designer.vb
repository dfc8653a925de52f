<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VarSelFrm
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

    Friend WithEvents FirstRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents VariableList As GALVITRO2.ListBoxNC
    Friend WithEvents SecondRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents ThirdRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents FourthRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents FifthRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents SixthRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents SeventhRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents EighthRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents NinthRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents OkButton As GALVITRO2.ButtonNC
    Friend Shadows WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents SelectAllCheckBox As GALVITRO2.CheckBoxNC
    Public WithEvents TextBox_SelVars As GALVITRO2.TextBoxNC
    Friend WithEvents InfoLabel As GALVITRO2.LabelNC
    Friend WithEvents OptionCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents BackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents BrowseButton As GALVITRO2.ButtonNC
    Friend WithEvents SelectButton As GALVITRO2.ButtonNC
    Friend WithEvents BorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents HeaderPanel As GALVITRO2.PanelNC
    Friend WithEvents TopUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents BottomUnderline As GALVITRO2.HeadingUnderline
End Class
