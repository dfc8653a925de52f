<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HelpSystemUpdaterFrm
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

    Friend WithEvents FirstButton As GALVITRO2.ButtonNC
    Friend WithEvents SecondButton As GALVITRO2.ButtonNC
    Friend WithEvents ThirdButton As GALVITRO2.ButtonNC

    Friend WithEvents TitlePanel As GALVITRO2.PanelLabelTop
    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
    Friend WithEvents TitleUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents SubtitleLabel As GALVITRO2.LabelNC
    Friend WithEvents SectionUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents FooterUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents DescriptionLabel As GALVITRO2.LabelNC
    Friend WithEvents HelpButton As GALVITRO2.ButtonNC
    Friend WithEvents ButtonUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents StatusLabel As GALVITRO2.LabelNC
    Friend WithEvents VersionLabel As GALVITRO2.LabelNC
    Friend WithEvents CloseButton As GALVITRO2.ButtonNC
    Friend WithEvents BottomUnderline As GALVITRO2.HeadingUnderline
End Class
