<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ToolbarPopupFrm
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
    Friend WithEvents HeaderPanel As GALVITRO2.PanelNC
    Friend WithEvents CloseButton As GALVITRO2.ButtonNC
    Friend WithEvents TopBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents BottomBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents BodyPanel As GALVITRO2.PanelNC
    Friend WithEvents FirstCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
    Friend WithEvents SecondCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents ConfirmButton As GALVITRO2.ButtonNC
    Friend WithEvents PopupComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents HintToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents FirstLabel As GALVITRO2.LabelNC
    Friend WithEvents SecondLabel As GALVITRO2.LabelNC
    Friend WithEvents UnitComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents WidthSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents HeightSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents SizeLabel As GALVITRO2.LabelNC
    Friend WithEvents EnableCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents DetailLabel As GALVITRO2.LabelNC
    Friend WithEvents SplitAddButton As GALVITRO2.SplitButton
    Friend WithEvents HeadingPanelTop As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents HeadingPanelBottom As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents FirstHeadingLine As GALVITRO2.HeadingLine
    Friend WithEvents SecondHeadingLine As GALVITRO2.HeadingLine
    Friend WithEvents ThirdHeadingLine As GALVITRO2.HeadingLine
    Friend WithEvents FourthHeadingLine As GALVITRO2.HeadingLine
    Friend WithEvents NoteLabel As GALVITRO2.LabelNC
    Friend WithEvents ModeComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents HelpButton As GALVITRO2.ButtonNC
    Friend WithEvents ResetButton As GALVITRO2.ButtonNC
End Class
