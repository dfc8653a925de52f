<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Means2SmFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Me.components IsNot Nothing Then
                    Me.components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents CloseButton As GALVITRO2.ButtonNC
    Friend WithEvents MainSplit As System.Windows.Forms.SplitContainer
    Friend WithEvents LeftBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents HeaderPanel As GALVITRO2.PanelNC
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
    Friend WithEvents RightBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents HeadingPanel As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents BottomBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents MainSpread As FarPoint.Win.Spread.FpSpread
    Friend WithEvents MainSheet As FarPoint.Win.Spread.SheetView
    Friend WithEvents TitleTextBox As GALVITRO2.TextBoxNC
    Friend WithEvents ValueTextBox As GALVITRO2.TextBoxNC
    Friend WithEvents ResetButton As GALVITRO2.ButtonNC
    Friend WithEvents SecondaryTextBox As GALVITRO2.TextBoxNC
    Friend WithEvents ValueLabel As GALVITRO2.LabelNC
    Friend WithEvents UnitLabel As GALVITRO2.LabelNC
    Friend WithEvents DescriptionLabel As GALVITRO2.LabelNC
    Friend WithEvents SpreadContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextSeparatorOne As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextSeparatorTwo As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SelectAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApplyButton As GALVITRO2.ButtonNC
    Friend WithEvents SecondaryHeadingPanel As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents SecondarySpreadBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents SecondarySpread As FarPoint.Win.Spread.FpSpread
    Friend WithEvents SecondarySheet As FarPoint.Win.Spread.SheetView
    Friend WithEvents SecondaryContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SecondaryCopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecondaryBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents SecondaryPanelLeft As GALVITRO2.PanelNC
    Friend WithEvents SecondaryPanelRight As GALVITRO2.PanelNC
    Friend WithEvents RichTextBox_Notes As System.Windows.Forms.RichTextBox
    Friend WithEvents NotesPanel As GALVITRO2.PanelNC
    Friend WithEvents OrangeButtonOne As GALVITRO2.ButtonOrange
    Friend WithEvents OrangeButtonTwo As GALVITRO2.ButtonOrange
    Friend WithEvents ToolTip As GALVITRO2.ToolTipNC
    Friend WithEvents FirstLabel As GALVITRO2.LabelNC
    Friend WithEvents SecondLabel As GALVITRO2.LabelNC
    Friend WithEvents FirstSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents SecondSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents FirstActionButton As GALVITRO2.ButtonNC
    Friend WithEvents SecondActionButton As GALVITRO2.ButtonNC
    Friend WithEvents ColumnWidthSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents ThirdLabel As GALVITRO2.LabelNC
    Friend WithEvents ThirdPanel As GALVITRO2.PanelNC
    Friend WithEvents FourthLabel As GALVITRO2.LabelNC
    Friend WithEvents FourthPanel As GALVITRO2.PanelNC
    Friend WithEvents BottomSplit As System.Windows.Forms.SplitContainer
    Friend WithEvents BottomPanel As GALVITRO2.PanelNC
    Friend WithEvents BottomHeadingLine As GALVITRO2.HeadingLine
    Friend WithEvents BottomContentPanel As GALVITRO2.PanelNC
    Friend WithEvents MainLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents FifthLabel As GALVITRO2.LabelNC
    Friend WithEvents SixthLabel As GALVITRO2.LabelNC
    Friend WithEvents SecondaryLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents SeventhLabel As GALVITRO2.LabelNC
    Friend WithEvents EighthLabel As GALVITRO2.LabelNC
    Friend WithEvents FooterHeadingLine As GALVITRO2.HeadingLine
End Class
