Imports PASS_2025
Namespace Global.FillColor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SaveColorFrm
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

    Friend WithEvents ColorSwatch1 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch2 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch3 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch4 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch5 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch6 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch7 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch8 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch9 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch10 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch11 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch12 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch13 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch14 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch15 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch16 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch17 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch18 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch19 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch20 As GALVITRO2.PictureBoxNC
    Friend WithEvents CloseButton As GALVITRO2.ButtonNC
    Friend WithEvents InfoLabel As GALVITRO2.LabelNC
    Friend WithEvents PreviewBox As GALVITRO2.PictureBoxNC
    Friend WithEvents Label2 As GALVITRO2.LabelNC
    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents BorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents MainPanel As GALVITRO2.PanelNC
    Friend WithEvents ApplyButton As GALVITRO2.ButtonNC
    Friend WithEvents SwatchPanel As GALVITRO2.PanelNC
    Friend WithEvents PreviewPanel As GALVITRO2.PanelNC
End Class
End Namespace
