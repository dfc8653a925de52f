<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ParameterEntryPopupFrm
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

    Friend WithEvents BorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
    Friend WithEvents SubtitleLabel As GALVITRO2.LabelNC
    Friend WithEvents HintLabel As GALVITRO2.LabelNC
    Friend WithEvents OptionList As System.Windows.Forms.CheckedListBox
    Friend WithEvents ValueLabel As GALVITRO2.LabelNC
    Friend WithEvents UnitLabel As GALVITRO2.LabelNC
    Friend WithEvents LeftPanel As GALVITRO2.PanelNC
    Friend WithEvents RightPanel As GALVITRO2.PanelNC
    Friend WithEvents CaptionLabel As GALVITRO2.LabelNC
    Friend WithEvents MinValueBox As GALVITRO2.TextBoxNC
    Friend WithEvents MaxValueBox As GALVITRO2.TextBoxNC
    Friend WithEvents StepBox As GALVITRO2.TextBoxNC
    Friend WithEvents ValueBox As GALVITRO2.TextBoxNC
    Friend WithEvents OkButton As GALVITRO2.ButtonNC
    Friend WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents ApplyButton As GALVITRO2.ButtonNC
    Friend WithEvents NoteLabel As GALVITRO2.LabelNC
    Friend WithEvents ClearAllButton As GALVITRO2.ButtonNC
    Friend WithEvents CheckAllButton As GALVITRO2.ButtonNC

    Friend WithEvents ListPanel As GALVITRO2.PanelNC
    Friend WithEvents RadioQuickList As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioMultiValue As GALVITRO2.RadioButtonNC
    Friend WithEvents RadioNone As GALVITRO2.RadioButtonNC
    Friend WithEvents ButtonsPanel As GALVITRO2.PanelNC
    Friend WithEvents ColumnSelectorButton As GALVITRO2.ButtonNC
    Friend WithEvents HeaderLabel As GALVITRO2.LabelNC
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
    Friend WithEvents TopPanel As GALVITRO2.PanelNC
    Friend WithEvents BottomPanel As GALVITRO2.PanelNC
    Friend WithEvents SplitContainer As GALVITRO2.SplitContainerNC
    Friend WithEvents SplitPanel As GALVITRO2.PanelNC
    Friend WithEvents SelectButton As GALVITRO2.ButtonNC
    Friend WithEvents PromptLabel As GALVITRO2.LabelNC
    Friend WithEvents EditBox As GALVITRO2.TextBoxNC
    Friend WithEvents ExtraButton As GALVITRO2.ButtonNC
    Friend WithEvents InnerPanel As GALVITRO2.PanelNC
    Friend WithEvents SidePanel As GALVITRO2.PanelNC
    Friend WithEvents InputButton As GALVITRO2.ButtonOrange
    Friend WithEvents MiddlePanel As GALVITRO2.PanelNC

    Friend WithEvents LowerPanel As GALVITRO2.PanelNC
    Friend WithEvents StatusLabel As GALVITRO2.LabelNC
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents HelpLabel As GALVITRO2.LabelNC
    Friend WithEvents RadioSingleValue As GALVITRO2.RadioButtonNC
    Friend WithEvents GroupPanel As GALVITRO2.PanelNC
    Friend WithEvents InfoLabel As GALVITRO2.LabelNC
    Friend WithEvents FramePanel As GALVITRO2.PanelNC
    Friend WithEvents CurvedPanel As GALVITRO2.PanelCurvedNC
    Friend WithEvents BackPanel As GALVITRO2.PanelNC
    Friend WithEvents SummaryLabel As GALVITRO2.LabelNC
    Friend WithEvents DescriptionLabel As GALVITRO2.LabelNC
    Friend WithEvents ItemPanel As GALVITRO2.PanelNC
    Friend WithEvents ItemLabel As GALVITRO2.LabelNC
    Friend WithEvents UnitsLabel As GALVITRO2.LabelNC
    Friend WithEvents InputSpreadsheetButton As GALVITRO2.ButtonNC
    Friend WithEvents ValueCaptionLabel As GALVITRO2.LabelNC
    Friend WithEvents HelpButton As GALVITRO2.ButtonOrange
    Friend WithEvents HintToolTip As System.Windows.Forms.ToolTip
End Class
