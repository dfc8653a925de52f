Imports GALVITRO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SaveSlicesFrm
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

    Friend WithEvents Label2 As LabelNC
    Friend WithEvents PreviewPicture As PictureBoxNC
    Friend WithEvents TitleLabel As LabelNC
    Friend WithEvents CloseButton As ButtonNC
    Friend WithEvents ApplyButton As ButtonNC
    Friend WithEvents SliceBox01 As PictureBoxNC
    Friend WithEvents SliceBox02 As PictureBoxNC
    Friend WithEvents SliceBox03 As PictureBoxNC
    Friend WithEvents SliceBox04 As PictureBoxNC
    Friend WithEvents SliceBox05 As PictureBoxNC
    Friend WithEvents SliceBox06 As PictureBoxNC
    Friend WithEvents SliceBox07 As PictureBoxNC
    Friend WithEvents SliceBox08 As PictureBoxNC
    Friend WithEvents SliceBox09 As PictureBoxNC
    Friend WithEvents SliceBox10 As PictureBoxNC
    Friend WithEvents SliceBox11 As PictureBoxNC
    Friend WithEvents SliceBox12 As PictureBoxNC
    Friend WithEvents SliceBox13 As PictureBoxNC
    Friend WithEvents SliceBox14 As PictureBoxNC
    Friend WithEvents SliceBox15 As PictureBoxNC
    Friend WithEvents SliceBox16 As PictureBoxNC
    Friend WithEvents SliceBox17 As PictureBoxNC
    Friend WithEvents SliceBox18 As PictureBoxNC
    Friend WithEvents SliceBox19 As PictureBoxNC
    Friend WithEvents BackgroundPanel As PanelFormBack
    Friend WithEvents BorderPanel As PanelBlueBorder
    Friend WithEvents LeftPanel As PanelNC
    Friend WithEvents RightPanel As PanelNC
    Friend WithEvents IconBox01 As PictureBoxNC
    Friend WithEvents IconBox02 As PictureBoxNC
    Friend WithEvents IconBox03 As PictureBoxNC
    Friend WithEvents IconBox04 As PictureBoxNC
    Friend WithEvents IconBox05 As PictureBoxNC
    Friend WithEvents IconBox06 As PictureBoxNC
    Friend WithEvents IconBox07 As PictureBoxNC
    Friend WithEvents IconBox08 As PictureBoxNC
    Friend WithEvents IconBox09 As PictureBoxNC
    Friend WithEvents IconBox10 As PictureBoxNC
    Friend WithEvents IconBox11 As PictureBoxNC
    Friend WithEvents IconBox12 As PictureBoxNC
    Friend WithEvents IconBox13 As PictureBoxNC
    Friend WithEvents IconBox14 As PictureBoxNC
    Friend WithEvents IconBox15 As PictureBoxNC
    Friend WithEvents IconBox16 As PictureBoxNC
    Friend WithEvents IconBox17 As PictureBoxNC
    Friend WithEvents IconBox18 As PictureBoxNC
    Friend WithEvents IconBox19 As PictureBoxNC
    Friend WithEvents IconBox20 As PictureBoxNC
End Class
