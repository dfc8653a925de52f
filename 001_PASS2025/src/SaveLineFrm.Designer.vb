<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SaveLineFrm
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

    Friend WithEvents Label2 As GALVITRO2.LabelNC
    Friend WithEvents LinePreview As GALVITRO2.PictureBoxNC
    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
    Friend WithEvents CloseButton As GALVITRO2.ButtonNC
    Friend WithEvents ConfirmButton As GALVITRO2.ButtonNC
    Friend WithEvents LinePicture1 As GALVITRO2.PictureBoxNC
    Friend WithEvents LinePicture2 As GALVITRO2.PictureBoxNC
    Friend WithEvents LinePicture3 As GALVITRO2.PictureBoxNC
    Friend WithEvents LinePicture4 As GALVITRO2.PictureBoxNC
    Friend WithEvents LinePicture5 As GALVITRO2.PictureBoxNC
    Friend WithEvents LinePicture6 As GALVITRO2.PictureBoxNC
    Friend WithEvents LinePicture7 As GALVITRO2.PictureBoxNC
    Friend WithEvents LinePicture8 As GALVITRO2.PictureBoxNC
    Friend WithEvents LinePicture9 As GALVITRO2.PictureBoxNC
    Friend WithEvents LinePicture10 As GALVITRO2.PictureBoxNC
    Friend WithEvents LinePicture11 As GALVITRO2.PictureBoxNC
    Friend WithEvents LinePicture12 As GALVITRO2.PictureBoxNC
    Friend WithEvents LinePicture13 As GALVITRO2.PictureBoxNC
    Friend WithEvents LinePicture14 As GALVITRO2.PictureBoxNC
    Friend WithEvents LinePicture15 As GALVITRO2.PictureBoxNC
    Friend WithEvents LinePicture16 As GALVITRO2.PictureBoxNC
    Friend WithEvents LinePicture17 As GALVITRO2.PictureBoxNC
    Friend WithEvents LinePicture18 As GALVITRO2.PictureBoxNC
    Friend WithEvents LinePicture19 As GALVITRO2.PictureBoxNC
    Friend WithEvents LinePicture20 As GALVITRO2.PictureBoxNC
    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents BlueBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
End Class
