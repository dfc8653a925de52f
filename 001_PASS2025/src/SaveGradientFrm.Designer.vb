Imports GALVITRO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SaveGradientFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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

    Friend WithEvents Label2 As LabelNC
    Friend WithEvents GradientPreview As PictureBoxNC
    Friend WithEvents NameLabel As LabelNC
    Friend WithEvents CloseButton As ButtonNC
    Friend WithEvents ConfirmButton As ButtonNC
    Friend WithEvents Swatch01 As PictureBoxNC
    Friend WithEvents Swatch02 As PictureBoxNC
    Friend WithEvents Swatch03 As PictureBoxNC
    Friend WithEvents Swatch04 As PictureBoxNC
    Friend WithEvents Swatch05 As PictureBoxNC
    Friend WithEvents Swatch06 As PictureBoxNC
    Friend WithEvents Swatch07 As PictureBoxNC
    Friend WithEvents Swatch08 As PictureBoxNC
    Friend WithEvents Swatch09 As PictureBoxNC
    Friend WithEvents Swatch10 As PictureBoxNC
    Friend WithEvents Swatch11 As PictureBoxNC
    Friend WithEvents Swatch12 As PictureBoxNC
    Friend WithEvents Swatch13 As PictureBoxNC
    Friend WithEvents Swatch14 As PictureBoxNC
    Friend WithEvents Swatch15 As PictureBoxNC
    Friend WithEvents Swatch16 As PictureBoxNC
    Friend WithEvents Swatch17 As PictureBoxNC
    Friend WithEvents Swatch18 As PictureBoxNC
    Friend WithEvents Swatch19 As PictureBoxNC
    Friend WithEvents Swatch20 As PictureBoxNC
    Friend WithEvents FormBackPanelProp As PanelFormBack
    Friend WithEvents BlueBorderPanelProp As PanelBlueBorder
    Friend WithEvents ContentPanelProp As PanelNC
    Friend WithEvents FooterPanelProp As PanelNC
End Class
