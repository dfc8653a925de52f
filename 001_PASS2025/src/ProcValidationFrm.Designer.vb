Imports GALVITRO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ProcValidationFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    Friend WithEvents NameTextBox As GALVITRO2.TextBoxNC
    Friend WithEvents ConfirmButton As GALVITRO2.ButtonNC
    Friend WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents ItemsCheckedList As CheckedListBox
    Friend WithEvents BrowseButton As GALVITRO2.ButtonNC
    Friend WithEvents ValidationProgress As ProgressBar
    Friend WithEvents LeftBorderPanel As PanelBlueBorder
    Friend WithEvents ContentPanel As PanelNC
    Friend WithEvents HeadingPanel As PanelHeadingUnderlineTop
    Friend WithEvents OptionRadioButton As RadioButtonNC
    Friend WithEvents RightBorderPanel As PanelBlueBorder
    Friend WithEvents FooterPanel As PanelNC
    Friend WithEvents SubHeadingPanel As PanelHeadingUnderlineTop
    Friend WithEvents AlternateRadioButton As RadioButtonNC
    Friend WithEvents SummaryPanel As PanelNC
    Friend WithEvents DetailPanel As PanelNC
    Friend WithEvents HintToolTip As ToolTipNC
    Friend WithEvents TitleUnderlinePanel As PanelHeadingUnderlineTop
    Friend WithEvents StatusPanel As PanelNC
    Friend WithEvents ExportButton As ButtonOrange
    Friend WithEvents CloseButton As ButtonNC
    Friend WithEvents RemarkTextBox As TextBoxNC
End Class
