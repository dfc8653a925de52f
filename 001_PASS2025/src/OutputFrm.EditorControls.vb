Partial Public Class OutputFrm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents means any handler with a Handles clause on this field follows the field, so
    ''' assigning a new TextControl detaches those handlers from the old instance and attaches them
    ''' to the new one.
    ''' </summary>
    Public WithEvents textControl1 As TXTextControl.TextControl
    ''' <summary>
    ''' Friend limits this field to code in the same assembly, while the Public fields here, such as
    ''' textControl1 and RecentButton, can also be read or reassigned from other assemblies.
    ''' </summary>
    Friend WithEvents OpenMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolbarSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' RecentButton, FavoritesButton and CurrentButton are Public, unlike most controls here, so
    ''' outside code can replace them; the replacement then carries any Handles-clause handlers.
    ''' </summary>
    Public WithEvents RecentButton As GALVITRO2.DropDownButtonOrange
    Public WithEvents FavoritesButton As GALVITRO2.DropDownButtonOrange
    Friend WithEvents ZoomInButton2 As GALVITRO2.ButtonOrange
    ''' <summary>
    ''' A ContextMenuStrip appears only when assigned to a control's ContextMenuStrip property or
    ''' shown explicitly; these declarations alone do not place the Copy, Paste and Delete items
    ''' into it.
    ''' </summary>
    Friend WithEvents EditContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so the handlers can touch the text control
    ''' and panels without Invoke, but a slow handler blocks the window.
    ''' </summary>
    Friend WithEvents AutoSaveTimer As System.Windows.Forms.Timer
    ''' <summary>
    ''' This second Windows Forms timer ticks on the same UI thread as AutoSaveTimer, so their
    ''' handlers never run at once, and a slow handler in one delays the other.
    ''' </summary>
    Friend WithEvents RefreshTimer2 As System.Windows.Forms.Timer
    Friend WithEvents ShowGridMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZoomOutButton2 As GALVITRO2.ButtonOrange
    Friend WithEvents ShowRulerCheckBox As GALVITRO2.CheckBoxNC
    Friend WithEvents HelpMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintButton2 As GALVITRO2.ButtonOrange
    Friend WithEvents UndoMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Declaration order of these PanelNC fields says nothing about docking or z-order, which
    ''' follow from how the panels are added to a Controls collection.
    ''' </summary>
    Friend WithEvents HeaderPanel As GALVITRO2.PanelNC
    Friend WithEvents FooterPanel2 As GALVITRO2.PanelNC
    Friend WithEvents LeftPanel As GALVITRO2.PanelNC
    Friend WithEvents RightPanel As GALVITRO2.PanelNC
    Friend WithEvents TopPanel2 As GALVITRO2.PanelNC
    Friend WithEvents BottomPanel As GALVITRO2.PanelNC
    Friend WithEvents SidePanel As GALVITRO2.PanelNC
    Friend WithEvents StatusPanel As GALVITRO2.PanelNC
    Friend WithEvents ToolPanel2 As GALVITRO2.PanelNC
    ''' <summary>
    ''' Thumbnail is a standard PictureBox, unlike the GALVITRO2 panels around it, so it accepts an
    ''' Image directly.
    ''' </summary>
    Friend WithEvents Thumbnail As System.Windows.Forms.PictureBox
    Friend WithEvents PagePanel As GALVITRO2.PanelNC
    Friend WithEvents NavigationPanel As GALVITRO2.PanelNC
    Friend WithEvents ZoomPanel As GALVITRO2.PanelNC
    Friend WithEvents MarginPanel As GALVITRO2.PanelNC
    Friend WithEvents RulerPanel As GALVITRO2.PanelNC
    Friend WithEvents MenuSeparatorTwo As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ViewMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormatMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolPanelTwo As GALVITRO2.PanelNC
    Friend WithEvents SettingsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackPanel As GALVITRO2.PanelNC
    Public WithEvents CurrentButton As GALVITRO2.DropDownButtonOrange
    Friend WithEvents NextButton2 As GALVITRO2.ButtonOrange
    Friend WithEvents PreviousButton As GALVITRO2.ButtonOrange
    ''' <summary>
    ''' Setting these labels' Text from a non-UI thread would need Invoke, unlike updates made from
    ''' the timers' Tick handlers.
    ''' </summary>
    Friend WithEvents PageLabel As GALVITRO2.LabelNC
    Friend WithEvents ZoomLabel As GALVITRO2.LabelNC

End Class
