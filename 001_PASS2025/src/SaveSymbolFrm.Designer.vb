<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SaveSymbolFrm
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    Friend WithEvents Label2 As GALVITRO2.LabelNC
    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
    Friend WithEvents CloseButton As GALVITRO2.ButtonNC
    Friend WithEvents SaveButton As GALVITRO2.ButtonNC
    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents BorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
    Friend WithEvents SymbolPreview As GALVITRO2.PictureBoxNC
    Friend WithEvents SymbolSlot01 As GALVITRO2.PictureBoxNC
    Friend WithEvents SymbolSlot02 As GALVITRO2.PictureBoxNC
    Friend WithEvents SymbolSlot03 As GALVITRO2.PictureBoxNC
    Friend WithEvents SymbolSlot04 As GALVITRO2.PictureBoxNC
    Friend WithEvents SymbolSlot05 As GALVITRO2.PictureBoxNC
    Friend WithEvents SymbolSlot06 As GALVITRO2.PictureBoxNC
    Friend WithEvents SymbolSlot07 As GALVITRO2.PictureBoxNC
    Friend WithEvents SymbolSlot08 As GALVITRO2.PictureBoxNC
    Friend WithEvents SymbolSlot09 As GALVITRO2.PictureBoxNC
    Friend WithEvents SymbolSlot10 As GALVITRO2.PictureBoxNC
    Friend WithEvents SymbolSlot11 As GALVITRO2.PictureBoxNC
    Friend WithEvents SymbolSlot12 As GALVITRO2.PictureBoxNC
    Friend WithEvents SymbolSlot13 As GALVITRO2.PictureBoxNC
    Friend WithEvents SymbolSlot14 As GALVITRO2.PictureBoxNC
    Friend WithEvents SymbolSlot15 As GALVITRO2.PictureBoxNC
    Friend WithEvents SymbolSlot16 As GALVITRO2.PictureBoxNC
    Friend WithEvents SymbolSlot17 As GALVITRO2.PictureBoxNC
    Friend WithEvents SymbolSlot18 As GALVITRO2.PictureBoxNC
    Friend WithEvents SymbolSlot19 As GALVITRO2.PictureBoxNC
    Friend WithEvents SymbolSlot20 As GALVITRO2.PictureBoxNC

End Class
