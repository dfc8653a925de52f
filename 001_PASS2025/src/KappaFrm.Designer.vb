<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KappaFrm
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

    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents OuterPanel As GALVITRO2.PanelNC
    Friend WithEvents CloseButton As GALVITRO2.ButtonNC
    Friend WithEvents MainSplitter As System.Windows.Forms.SplitContainer
    Friend WithEvents HeaderBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents HeaderPanel As GALVITRO2.PanelNC
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderlinePanel As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents LeftBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents DataSpread As FarPoint.Win.Spread.FpSpread
    Friend WithEvents DataSheet As FarPoint.Win.Spread.SheetView
    Friend WithEvents HeaderTextBox As GALVITRO2.TextBoxNC
    Friend WithEvents FooterTextBox As GALVITRO2.TextBoxNC
    Friend WithEvents BrowseButton As GALVITRO2.ButtonNC
    Friend WithEvents SearchTextBox As GALVITRO2.TextBoxNC
    Friend WithEvents RowLabel As GALVITRO2.LabelNC
    Friend WithEvents ColumnLabel As GALVITRO2.LabelNC
    Friend WithEvents ValueLabel As GALVITRO2.LabelNC
    Friend WithEvents GridContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FirstMenuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents InsertRowMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteRowMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecondMenuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SortMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopHeadingPanel As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents BottomBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents EditSpread As FarPoint.Win.Spread.FpSpread
    Friend WithEvents EditSheet As FarPoint.Win.Spread.SheetView
    Friend WithEvents CellContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RightBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents SidePanel As GALVITRO2.PanelNC
    Friend WithEvents BottomPanel As GALVITRO2.PanelNC
    Friend WithEvents ResetButton As GALVITRO2.ButtonOrange
    Friend WithEvents RunButton As GALVITRO2.ButtonOrange
    Friend WithEvents HelpToolTip As GALVITRO2.ToolTipNC
    Friend WithEvents CaptionLabel As GALVITRO2.LabelNC
    Friend WithEvents DescriptionLabel As GALVITRO2.LabelNC
    Friend WithEvents RowSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents ColumnSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents WidthSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents WidthLabel As GALVITRO2.LabelNC
    Friend WithEvents BodyPanel As GALVITRO2.PanelNC
    Friend WithEvents InnerSplitter As System.Windows.Forms.SplitContainer
    Friend WithEvents LeftPanel As GALVITRO2.PanelNC
    Friend WithEvents SectionHeading As GALVITRO2.HeadingLine
    Friend WithEvents RightPanel As GALVITRO2.PanelNC
    Friend WithEvents TopLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents RowCountLabel As GALVITRO2.LabelNC
    Friend WithEvents ColumnCountLabel As GALVITRO2.LabelNC
    Friend WithEvents BottomLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents HeightLabel As GALVITRO2.LabelNC
    Friend WithEvents SizeLabel As GALVITRO2.LabelNC
    Friend WithEvents NotesHeading As GALVITRO2.HeadingLine
    Friend WithEvents NameTextBox As GALVITRO2.TextBoxNC
    Friend WithEvents NameLabel As GALVITRO2.LabelNC
    Friend WithEvents ExtraTextBox As GALVITRO2.TextBoxNC
    Friend WithEvents ExtraLabel As GALVITRO2.LabelNC
    Friend WithEvents NotesBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents NotesPanel As GALVITRO2.PanelNC
    Friend WithEvents RichTextBox_Notes As System.Windows.Forms.RichTextBox
End Class
