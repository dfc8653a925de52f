<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InstallValidationFrm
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

    Friend WithEvents BackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents PathTextBox As GALVITRO2.TextBoxNC
    Friend WithEvents StartButton As GALVITRO2.ButtonNC
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents TopBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents HeadingPanel As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents FooterBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents SubPanel As GALVITRO2.PanelNC
    Friend WithEvents SubHeadingPanel As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents CheckPanel As GALVITRO2.PanelNC
    Friend WithEvents BottomPanel As GALVITRO2.PanelNC
    Friend WithEvents ToolTip As GALVITRO2.ToolTipNC
    Friend WithEvents CheckBoxOne As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxTwo As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxThree As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBoxFour As GALVITRO2.CheckBoxNC
    Friend WithEvents NextButton As GALVITRO2.ButtonNC
    Friend WithEvents FooterHeading As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
    Friend WithEvents BackButton As GALVITRO2.ButtonOrange

End Class
