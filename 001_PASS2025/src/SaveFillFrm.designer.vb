Imports System.ComponentModel
Imports GALVITRO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SaveFillFrm
    Inherits System.Windows.Forms.Form

    'Ovveride dispose alla classe padre per la pulizia dei componenti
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Label2 As LabelNC
    Friend WithEvents PreviewBox As PictureBoxNC
    Friend WithEvents StatusLabel As LabelNC
    Friend Shadows WithEvents CancelButton As ButtonNC
    Friend WithEvents SaveButton As ButtonNC
    Friend WithEvents FillCell01 As PictureBoxNC
    Friend WithEvents FillCell02 As PictureBoxNC
    Friend WithEvents FillCell03 As PictureBoxNC
    Friend WithEvents FillCell04 As PictureBoxNC
    Friend WithEvents FillCell05 As PictureBoxNC
    Friend WithEvents FillCell06 As PictureBoxNC
    Friend WithEvents FillCell07 As PictureBoxNC
    Friend WithEvents FillCell08 As PictureBoxNC
    Friend WithEvents FillCell09 As PictureBoxNC
    Friend WithEvents FillCell10 As PictureBoxNC
    Friend WithEvents FillCell11 As PictureBoxNC
    Friend WithEvents FillCell12 As PictureBoxNC
    Friend WithEvents FillCell13 As PictureBoxNC
    Friend WithEvents FillCell14 As PictureBoxNC
    Friend WithEvents FillCell15 As PictureBoxNC
    Friend WithEvents FillCell16 As PictureBoxNC
    Friend WithEvents FillCell17 As PictureBoxNC
    Friend WithEvents FillCell18 As PictureBoxNC
    Friend WithEvents FillCell19 As PictureBoxNC
    Friend WithEvents FillCell20 As PictureBoxNC
    Friend WithEvents BackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents BlueBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
End Class
