<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LineDefaultStyleFrm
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

    Friend WithEvents OkButton As GALVITRO2.ButtonNC
    Friend WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents MainPanel As GALVITRO2.PanelFormBack
    Friend WithEvents BorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents WidthSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
    Friend WithEvents SubtitleLabel As GALVITRO2.LabelNC
    Friend WithEvents HeadingLabel As GALVITRO2.LabelNC
    Friend WithEvents HeaderPanel As GALVITRO2.PanelFormBack
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents FillButton As GALVITRO2.SplitButton
    Friend WithEvents FillLabel As GALVITRO2.LabelNC
    Friend WithEvents ColorDropDown As GALVITRO2.DropDownButton
    Friend WithEvents ResetButton As GALVITRO2.ButtonNC
    Friend WithEvents ArrowLabel As GALVITRO2.LabelNC
    Friend WithEvents TransparencyLabel As GALVITRO2.LabelNC
    Friend WithEvents TransparencyPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents StartArrowBox As GALVITRO2.PictureBoxNC
    Friend WithEvents EndArrowPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents PreviewPictureBox As GALVITRO2.PictureBoxNC
    Friend WithEvents StyleDropDown As GALVITRO2.DropDownButton
    Friend WithEvents EndArrowButton As GALVITRO2.DropDownButton
    Friend WithEvents BeginArrowButton As GALVITRO2.DropDownButton
    Friend WithEvents StrokeWidthLabel As GALVITRO2.LabelNC
    Friend WithEvents ColorLabel As GALVITRO2.LabelNC
    Friend WithEvents TransparencySpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents ArrowPanel As GALVITRO2.PanelNC
    Friend WithEvents StartLabel As GALVITRO2.LabelNC
    Friend WithEvents StartOffsetSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents StartOffsetLabel As GALVITRO2.LabelNC
    Friend WithEvents EndOffsetSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents TopHeadingPanel As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents MiddleHeadingPanel As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents BottomHeadingPanel As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents LeftPanel As GALVITRO2.PanelNC
    Friend WithEvents RightPanel As GALVITRO2.PanelNC
    Friend WithEvents FooterLabel As GALVITRO2.LabelNC
End Class
