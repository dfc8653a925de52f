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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.FormBackPanel = New GALVITRO2.PanelFormBack()
        Me.OuterPanel = New GALVITRO2.PanelNC()
        Me.CloseButton = New GALVITRO2.ButtonNC()
        Me.MainSplitter = New System.Windows.Forms.SplitContainer()
        Me.HeaderBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.HeaderPanel = New GALVITRO2.PanelNC()
        Me.FooterPanel = New GALVITRO2.PanelNC()
        Me.HeadingUnderlinePanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.LeftBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.DataSpread = New FarPoint.Win.Spread.FpSpread()
        Me.DataSheet = New FarPoint.Win.Spread.SheetView()
        Me.HeaderTextBox = New GALVITRO2.TextBoxNC()
        Me.FooterTextBox = New GALVITRO2.TextBoxNC()
        Me.BrowseButton = New GALVITRO2.ButtonNC()
        Me.SearchTextBox = New GALVITRO2.TextBoxNC()
        Me.RowLabel = New GALVITRO2.LabelNC()
        Me.ColumnLabel = New GALVITRO2.LabelNC()
        Me.ValueLabel = New GALVITRO2.LabelNC()
        Me.GridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FirstMenuSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.InsertRowMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteRowMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SecondMenuSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.SortMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopHeadingPanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.BottomBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.EditSpread = New FarPoint.Win.Spread.FpSpread()
        Me.EditSheet = New FarPoint.Win.Spread.SheetView()
        Me.CellContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RightBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.SidePanel = New GALVITRO2.PanelNC()
        Me.BottomPanel = New GALVITRO2.PanelNC()
        Me.ResetButton = New GALVITRO2.ButtonOrange()
        Me.RunButton = New GALVITRO2.ButtonOrange()
        Me.HelpToolTip = New GALVITRO2.ToolTipNC()
        Me.CaptionLabel = New GALVITRO2.LabelNC()
        Me.DescriptionLabel = New GALVITRO2.LabelNC()
        Me.RowSpinBox = New GALVITRO2.SpinBoxNC()
        Me.ColumnSpinBox = New GALVITRO2.SpinBoxNC()
        Me.WidthSpinBox = New GALVITRO2.SpinBoxNC()
        Me.WidthLabel = New GALVITRO2.LabelNC()
        Me.BodyPanel = New GALVITRO2.PanelNC()
        Me.InnerSplitter = New System.Windows.Forms.SplitContainer()
        Me.LeftPanel = New GALVITRO2.PanelNC()
        Me.SectionHeading = New GALVITRO2.HeadingLine()
        Me.RightPanel = New GALVITRO2.PanelNC()
        Me.TopLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.RowCountLabel = New GALVITRO2.LabelNC()
        Me.ColumnCountLabel = New GALVITRO2.LabelNC()
        Me.BottomLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.HeightLabel = New GALVITRO2.LabelNC()
        Me.SizeLabel = New GALVITRO2.LabelNC()
        Me.NotesHeading = New GALVITRO2.HeadingLine()
        Me.NameTextBox = New GALVITRO2.TextBoxNC()
        Me.NameLabel = New GALVITRO2.LabelNC()
        Me.ExtraTextBox = New GALVITRO2.TextBoxNC()
        Me.ExtraLabel = New GALVITRO2.LabelNC()
        Me.NotesBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.NotesPanel = New GALVITRO2.PanelNC()
        Me.RichTextBox_Notes = New System.Windows.Forms.RichTextBox()
        Me.FormBackPanel.SuspendLayout()
        Me.OuterPanel.SuspendLayout()
        CType(Me.MainSplitter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitter.Panel1.SuspendLayout()
        Me.MainSplitter.Panel2.SuspendLayout()
        Me.HeaderBorderPanel.SuspendLayout()
        Me.HeaderPanel.SuspendLayout()
        Me.FooterPanel.SuspendLayout()
        Me.LeftBorderPanel.SuspendLayout()
        CType(Me.DataSpread, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSheet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GridContextMenu.SuspendLayout()
        Me.TopHeadingPanel.SuspendLayout()
        Me.BottomBorderPanel.SuspendLayout()
        CType(Me.EditSpread, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EditSheet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CellContextMenu.SuspendLayout()
        Me.SidePanel.SuspendLayout()
        Me.BottomPanel.SuspendLayout()
        CType(Me.RowSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WidthSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BodyPanel.SuspendLayout()
        CType(Me.InnerSplitter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.InnerSplitter.Panel1.SuspendLayout()
        Me.InnerSplitter.Panel2.SuspendLayout()
        Me.LeftPanel.SuspendLayout()
        Me.RightPanel.SuspendLayout()
        Me.TopLayout.SuspendLayout()
        Me.BottomLayout.SuspendLayout()
        Me.NotesBorderPanel.SuspendLayout()
        Me.NotesPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormBackPanel
        '
        Me.FormBackPanel.Controls.Add(Me.MainSplitter)
        Me.FormBackPanel.Controls.Add(Me.HeaderPanel)
        Me.FormBackPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FormBackPanel.Padding = New System.Windows.Forms.Padding(5, 0, 5, 5)
        Me.FormBackPanel.Name = "FormBackPanel"
        '
        'OuterPanel
        '
        Me.OuterPanel.Controls.Add(Me.CloseButton)
        Me.OuterPanel.Location = New System.Drawing.Point(8, 8)
        Me.OuterPanel.Size = New System.Drawing.Size(376, 46)
        Me.OuterPanel.TabIndex = 0
        Me.OuterPanel.Name = "OuterPanel"
        '
        'CloseButton
        '
        Me.CloseButton.Location = New System.Drawing.Point(8, 6)
        Me.CloseButton.Size = New System.Drawing.Size(90, 26)
        Me.CloseButton.TabIndex = 0
        Me.CloseButton.Name = "CloseButton"
        '
        'MainSplitter
        '
        Me.MainSplitter.Panel1.Controls.Add(Me.OuterPanel)
        Me.MainSplitter.Panel1.Controls.Add(Me.HeaderBorderPanel)
        Me.MainSplitter.Panel1.Controls.Add(Me.LeftBorderPanel)
        Me.MainSplitter.Panel1.Controls.Add(Me.TopHeadingPanel)
        Me.MainSplitter.Panel1.Controls.Add(Me.SidePanel)
        Me.MainSplitter.Panel1.Controls.Add(Me.BodyPanel)
        Me.MainSplitter.Panel1.Controls.Add(Me.RightPanel)
        Me.MainSplitter.Panel1.Controls.Add(Me.BottomLayout)
        Me.MainSplitter.Panel1.Controls.Add(Me.NotesBorderPanel)
        Me.MainSplitter.Panel1.AutoScroll = True
        Me.MainSplitter.Panel2.Controls.Add(Me.InnerSplitter)
        Me.MainSplitter.Panel2.AutoScroll = True
        Me.MainSplitter.Location = New System.Drawing.Point(0, 0)
        Me.MainSplitter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainSplitter.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.MainSplitter.Size = New System.Drawing.Size(990, 660)
        Me.MainSplitter.SplitterDistance = 420
        Me.MainSplitter.SplitterWidth = 5
        Me.MainSplitter.Name = "MainSplitter"
        '
        'HeaderBorderPanel
        '
        Me.HeaderBorderPanel.Controls.Add(Me.FooterPanel)
        Me.HeaderBorderPanel.Location = New System.Drawing.Point(8, 60)
        Me.HeaderBorderPanel.Size = New System.Drawing.Size(376, 40)
        Me.HeaderBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.HeaderBorderPanel.TabIndex = 1
        Me.HeaderBorderPanel.Name = "HeaderBorderPanel"
        '
        'HeaderPanel
        '
        Me.HeaderPanel.Controls.Add(Me.ResetButton)
        Me.HeaderPanel.Controls.Add(Me.RunButton)
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderPanel.Size = New System.Drawing.Size(1190, 34)
        Me.HeaderPanel.Name = "HeaderPanel"
        '
        'FooterPanel
        '
        Me.FooterPanel.Controls.Add(Me.HeadingUnderlinePanel)
        Me.FooterPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FooterPanel.TabIndex = 0
        Me.FooterPanel.Name = "FooterPanel"
        '
        'HeadingUnderlinePanel
        '
        Me.HeadingUnderlinePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HeadingUnderlinePanel.TabIndex = 0
        Me.HeadingUnderlinePanel.Name = "HeadingUnderlinePanel"
        '
        'LeftBorderPanel
        '
        Me.LeftBorderPanel.Controls.Add(Me.HeaderTextBox)
        Me.LeftBorderPanel.Controls.Add(Me.FooterTextBox)
        Me.LeftBorderPanel.Controls.Add(Me.BrowseButton)
        Me.LeftBorderPanel.Controls.Add(Me.SearchTextBox)
        Me.LeftBorderPanel.Controls.Add(Me.RowLabel)
        Me.LeftBorderPanel.Controls.Add(Me.ColumnLabel)
        Me.LeftBorderPanel.Controls.Add(Me.ValueLabel)
        Me.LeftBorderPanel.Location = New System.Drawing.Point(8, 106)
        Me.LeftBorderPanel.Size = New System.Drawing.Size(376, 126)
        Me.LeftBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.LeftBorderPanel.TabIndex = 2
        Me.LeftBorderPanel.Name = "LeftBorderPanel"
        '
        'DataSpread
        '
        Me.DataSpread.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataSpread.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataSpread.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.DataSheet})
        Me.DataSpread.ContextMenuStrip = Me.GridContextMenu
        Me.DataSpread.Name = "DataSpread"
        '
        'DataSheet
        '
        Me.DataSheet.Reset()
        Me.DataSheet.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.DataSheet.SheetName = "DataSheet"
        '
        'HeaderTextBox
        '
        Me.HeaderTextBox.Location = New System.Drawing.Point(8, 6)
        Me.HeaderTextBox.Size = New System.Drawing.Size(180, 22)
        Me.HeaderTextBox.TabIndex = 0
        Me.HeaderTextBox.Name = "HeaderTextBox"
        '
        'FooterTextBox
        '
        Me.FooterTextBox.Location = New System.Drawing.Point(196, 6)
        Me.FooterTextBox.Size = New System.Drawing.Size(180, 22)
        Me.FooterTextBox.TabIndex = 1
        Me.FooterTextBox.Name = "FooterTextBox"
        '
        'BrowseButton
        '
        Me.BrowseButton.Location = New System.Drawing.Point(8, 34)
        Me.BrowseButton.Size = New System.Drawing.Size(90, 26)
        Me.BrowseButton.TabIndex = 2
        Me.BrowseButton.Name = "BrowseButton"
        '
        'SearchTextBox
        '
        Me.SearchTextBox.Location = New System.Drawing.Point(196, 34)
        Me.SearchTextBox.Size = New System.Drawing.Size(180, 22)
        Me.SearchTextBox.TabIndex = 3
        Me.SearchTextBox.Name = "SearchTextBox"
        '
        'RowLabel
        '
        Me.RowLabel.Location = New System.Drawing.Point(8, 66)
        Me.RowLabel.Size = New System.Drawing.Size(180, 20)
        Me.RowLabel.TabIndex = 4
        Me.RowLabel.Name = "RowLabel"
        '
        'ColumnLabel
        '
        Me.ColumnLabel.Location = New System.Drawing.Point(196, 66)
        Me.ColumnLabel.Size = New System.Drawing.Size(180, 20)
        Me.ColumnLabel.TabIndex = 5
        Me.ColumnLabel.Name = "ColumnLabel"
        '
        'ValueLabel
        '
        Me.ValueLabel.Location = New System.Drawing.Point(8, 92)
        Me.ValueLabel.Size = New System.Drawing.Size(180, 20)
        Me.ValueLabel.TabIndex = 6
        Me.ValueLabel.Name = "ValueLabel"
        '
        'GridContextMenu
        '
        Me.GridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CutMenuItem, Me.PasteMenuItem, Me.FirstMenuSeparator, Me.InsertRowMenuItem, Me.DeleteRowMenuItem, Me.ClearMenuItem, Me.SecondMenuSeparator, Me.SortMenuItem, Me.ExportMenuItem})
        Me.GridContextMenu.Name = "GridContextMenu"
        '
        'CutMenuItem
        '
        Me.CutMenuItem.Name = "CutMenuItem"
        '
        'PasteMenuItem
        '
        Me.PasteMenuItem.Name = "PasteMenuItem"
        '
        'FirstMenuSeparator
        '
        Me.FirstMenuSeparator.Name = "FirstMenuSeparator"
        '
        'InsertRowMenuItem
        '
        Me.InsertRowMenuItem.Name = "InsertRowMenuItem"
        '
        'DeleteRowMenuItem
        '
        Me.DeleteRowMenuItem.Name = "DeleteRowMenuItem"
        '
        'ClearMenuItem
        '
        Me.ClearMenuItem.Name = "ClearMenuItem"
        '
        'SecondMenuSeparator
        '
        Me.SecondMenuSeparator.Name = "SecondMenuSeparator"
        '
        'SortMenuItem
        '
        Me.SortMenuItem.Name = "SortMenuItem"
        '
        'ExportMenuItem
        '
        Me.ExportMenuItem.Name = "ExportMenuItem"
        '
        'TopHeadingPanel
        '
        Me.TopHeadingPanel.Controls.Add(Me.BottomBorderPanel)
        Me.TopHeadingPanel.Location = New System.Drawing.Point(8, 238)
        Me.TopHeadingPanel.Size = New System.Drawing.Size(376, 40)
        Me.TopHeadingPanel.TabIndex = 3
        Me.TopHeadingPanel.Name = "TopHeadingPanel"
        '
        'BottomBorderPanel
        '
        Me.BottomBorderPanel.Controls.Add(Me.RightBorderPanel)
        Me.BottomBorderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BottomBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BottomBorderPanel.TabIndex = 0
        Me.BottomBorderPanel.Name = "BottomBorderPanel"
        '
        'EditSpread
        '
        Me.EditSpread.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EditSpread.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EditSpread.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.EditSheet})
        Me.EditSpread.ContextMenuStrip = Me.CellContextMenu
        Me.EditSpread.Name = "EditSpread"
        '
        'EditSheet
        '
        Me.EditSheet.Reset()
        Me.EditSheet.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.EditSheet.SheetName = "EditSheet"
        '
        'CellContextMenu
        '
        Me.CellContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyMenuItem})
        Me.CellContextMenu.Name = "CellContextMenu"
        '
        'CopyMenuItem
        '
        Me.CopyMenuItem.Name = "CopyMenuItem"
        '
        'RightBorderPanel
        '
        Me.RightBorderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RightBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.RightBorderPanel.TabIndex = 0
        Me.RightBorderPanel.Name = "RightBorderPanel"
        '
        'SidePanel
        '
        Me.SidePanel.Controls.Add(Me.BottomPanel)
        Me.SidePanel.Location = New System.Drawing.Point(8, 284)
        Me.SidePanel.Size = New System.Drawing.Size(376, 96)
        Me.SidePanel.TabIndex = 4
        Me.SidePanel.Name = "SidePanel"
        '
        'BottomPanel
        '
        Me.BottomPanel.Controls.Add(Me.CaptionLabel)
        Me.BottomPanel.Controls.Add(Me.DescriptionLabel)
        Me.BottomPanel.Controls.Add(Me.RowSpinBox)
        Me.BottomPanel.Controls.Add(Me.ColumnSpinBox)
        Me.BottomPanel.Controls.Add(Me.WidthSpinBox)
        Me.BottomPanel.Controls.Add(Me.WidthLabel)
        Me.BottomPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BottomPanel.TabIndex = 0
        Me.BottomPanel.Name = "BottomPanel"
        '
        'ResetButton
        '
        Me.ResetButton.Location = New System.Drawing.Point(4, 4)
        Me.ResetButton.Size = New System.Drawing.Size(90, 26)
        Me.ResetButton.Name = "ResetButton"
        '
        'RunButton
        '
        Me.RunButton.Location = New System.Drawing.Point(98, 4)
        Me.RunButton.Size = New System.Drawing.Size(90, 26)
        Me.RunButton.Name = "RunButton"
        '
        'HelpToolTip
        '
        '
        'CaptionLabel
        '
        Me.CaptionLabel.Location = New System.Drawing.Point(8, 6)
        Me.CaptionLabel.Size = New System.Drawing.Size(180, 20)
        Me.CaptionLabel.TabIndex = 0
        Me.CaptionLabel.Name = "CaptionLabel"
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.Location = New System.Drawing.Point(196, 6)
        Me.DescriptionLabel.Size = New System.Drawing.Size(180, 20)
        Me.DescriptionLabel.TabIndex = 1
        Me.DescriptionLabel.Name = "DescriptionLabel"
        '
        'RowSpinBox
        '
        Me.RowSpinBox.Location = New System.Drawing.Point(8, 32)
        Me.RowSpinBox.Size = New System.Drawing.Size(80, 22)
        Me.RowSpinBox.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.RowSpinBox.TabIndex = 2
        Me.RowSpinBox.Name = "RowSpinBox"
        '
        'ColumnSpinBox
        '
        Me.ColumnSpinBox.Location = New System.Drawing.Point(196, 32)
        Me.ColumnSpinBox.Size = New System.Drawing.Size(80, 22)
        Me.ColumnSpinBox.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.ColumnSpinBox.TabIndex = 3
        Me.ColumnSpinBox.Name = "ColumnSpinBox"
        '
        'WidthSpinBox
        '
        Me.WidthSpinBox.Location = New System.Drawing.Point(8, 60)
        Me.WidthSpinBox.Size = New System.Drawing.Size(80, 22)
        Me.WidthSpinBox.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.WidthSpinBox.Value = New Decimal(New Integer() {60, 0, 0, 0})
        Me.WidthSpinBox.TabIndex = 4
        Me.WidthSpinBox.Name = "WidthSpinBox"
        '
        'WidthLabel
        '
        Me.WidthLabel.Location = New System.Drawing.Point(196, 60)
        Me.WidthLabel.Size = New System.Drawing.Size(180, 20)
        Me.WidthLabel.TabIndex = 5
        Me.WidthLabel.Name = "WidthLabel"
        '
        'BodyPanel
        '
        Me.BodyPanel.Controls.Add(Me.LeftPanel)
        Me.BodyPanel.Location = New System.Drawing.Point(8, 386)
        Me.BodyPanel.Size = New System.Drawing.Size(376, 40)
        Me.BodyPanel.TabIndex = 5
        Me.BodyPanel.Name = "BodyPanel"
        '
        'InnerSplitter
        '
        Me.InnerSplitter.Panel1.Controls.Add(Me.DataSpread)
        Me.InnerSplitter.Panel1.AutoScroll = True
        Me.InnerSplitter.Panel2.Controls.Add(Me.EditSpread)
        Me.InnerSplitter.Panel2.AutoScroll = True
        Me.InnerSplitter.Location = New System.Drawing.Point(0, 0)
        Me.InnerSplitter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InnerSplitter.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.InnerSplitter.Size = New System.Drawing.Size(560, 660)
        Me.InnerSplitter.SplitterDistance = 440
        Me.InnerSplitter.SplitterWidth = 5
        Me.InnerSplitter.Name = "InnerSplitter"
        '
        'LeftPanel
        '
        Me.LeftPanel.Controls.Add(Me.SectionHeading)
        Me.LeftPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LeftPanel.TabIndex = 0
        Me.LeftPanel.Name = "LeftPanel"
        '
        'SectionHeading
        '
        Me.SectionHeading.Location = New System.Drawing.Point(8, 6)
        Me.SectionHeading.Size = New System.Drawing.Size(364, 8)
        Me.SectionHeading.TabIndex = 0
        Me.SectionHeading.Name = "SectionHeading"
        '
        'RightPanel
        '
        Me.RightPanel.Controls.Add(Me.TopLayout)
        Me.RightPanel.Location = New System.Drawing.Point(8, 432)
        Me.RightPanel.Size = New System.Drawing.Size(376, 40)
        Me.RightPanel.TabIndex = 6
        Me.RightPanel.Name = "RightPanel"
        '
        'TopLayout
        '
        Me.TopLayout.Controls.Add(Me.RowCountLabel)
        Me.TopLayout.Controls.Add(Me.ColumnCountLabel)
        Me.TopLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TopLayout.ColumnCount = 2
        Me.TopLayout.TabIndex = 0
        Me.TopLayout.Name = "TopLayout"
        '
        'RowCountLabel
        '
        Me.RowCountLabel.Location = New System.Drawing.Point(8, 6)
        Me.RowCountLabel.Size = New System.Drawing.Size(180, 20)
        Me.RowCountLabel.TabIndex = 0
        Me.RowCountLabel.Name = "RowCountLabel"
        '
        'ColumnCountLabel
        '
        Me.ColumnCountLabel.Location = New System.Drawing.Point(196, 6)
        Me.ColumnCountLabel.Size = New System.Drawing.Size(180, 20)
        Me.ColumnCountLabel.TabIndex = 1
        Me.ColumnCountLabel.Name = "ColumnCountLabel"
        '
        'BottomLayout
        '
        Me.BottomLayout.Controls.Add(Me.HeightLabel)
        Me.BottomLayout.Controls.Add(Me.SizeLabel)
        Me.BottomLayout.Controls.Add(Me.NotesHeading)
        Me.BottomLayout.Controls.Add(Me.NameTextBox)
        Me.BottomLayout.Controls.Add(Me.NameLabel)
        Me.BottomLayout.Controls.Add(Me.ExtraTextBox)
        Me.BottomLayout.Controls.Add(Me.ExtraLabel)
        Me.BottomLayout.Location = New System.Drawing.Point(8, 478)
        Me.BottomLayout.Size = New System.Drawing.Size(376, 110)
        Me.BottomLayout.ColumnCount = 2
        Me.BottomLayout.TabIndex = 7
        Me.BottomLayout.Name = "BottomLayout"
        '
        'HeightLabel
        '
        Me.HeightLabel.Location = New System.Drawing.Point(8, 6)
        Me.HeightLabel.Size = New System.Drawing.Size(180, 20)
        Me.HeightLabel.TabIndex = 0
        Me.HeightLabel.Name = "HeightLabel"
        '
        'SizeLabel
        '
        Me.SizeLabel.Location = New System.Drawing.Point(196, 6)
        Me.SizeLabel.Size = New System.Drawing.Size(180, 20)
        Me.SizeLabel.TabIndex = 1
        Me.SizeLabel.Name = "SizeLabel"
        '
        'NotesHeading
        '
        Me.NotesHeading.Location = New System.Drawing.Point(8, 32)
        Me.NotesHeading.Size = New System.Drawing.Size(364, 8)
        Me.NotesHeading.TabIndex = 2
        Me.NotesHeading.Name = "NotesHeading"
        '
        'NameTextBox
        '
        Me.NameTextBox.Location = New System.Drawing.Point(8, 46)
        Me.NameTextBox.Size = New System.Drawing.Size(180, 22)
        Me.NameTextBox.TabIndex = 3
        Me.NameTextBox.Name = "NameTextBox"
        '
        'NameLabel
        '
        Me.NameLabel.Location = New System.Drawing.Point(196, 46)
        Me.NameLabel.Size = New System.Drawing.Size(180, 20)
        Me.NameLabel.TabIndex = 4
        Me.NameLabel.Name = "NameLabel"
        '
        'ExtraTextBox
        '
        Me.ExtraTextBox.Location = New System.Drawing.Point(8, 74)
        Me.ExtraTextBox.Size = New System.Drawing.Size(180, 22)
        Me.ExtraTextBox.TabIndex = 5
        Me.ExtraTextBox.Name = "ExtraTextBox"
        '
        'ExtraLabel
        '
        Me.ExtraLabel.Location = New System.Drawing.Point(196, 74)
        Me.ExtraLabel.Size = New System.Drawing.Size(180, 20)
        Me.ExtraLabel.TabIndex = 6
        Me.ExtraLabel.Name = "ExtraLabel"
        '
        'NotesBorderPanel
        '
        Me.NotesBorderPanel.Controls.Add(Me.NotesPanel)
        Me.NotesBorderPanel.Location = New System.Drawing.Point(8, 594)
        Me.NotesBorderPanel.Size = New System.Drawing.Size(376, 100)
        Me.NotesBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.NotesBorderPanel.TabIndex = 8
        Me.NotesBorderPanel.Name = "NotesBorderPanel"
        '
        'NotesPanel
        '
        Me.NotesPanel.Controls.Add(Me.RichTextBox_Notes)
        Me.NotesPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NotesPanel.TabIndex = 0
        Me.NotesPanel.Name = "NotesPanel"
        '
        'RichTextBox_Notes
        '
        Me.RichTextBox_Notes.Location = New System.Drawing.Point(8, 6)
        Me.RichTextBox_Notes.Size = New System.Drawing.Size(364, 80)
        Me.RichTextBox_Notes.TabIndex = 0
        Me.RichTextBox_Notes.Name = "RichTextBox_Notes"
        '
        'KappaFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.FormBackPanel)
        MyBase.HelpButton = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "KappaFrm"
        Me.NotesPanel.ResumeLayout(False)
        Me.NotesBorderPanel.ResumeLayout(False)
        Me.BottomLayout.ResumeLayout(False)
        Me.TopLayout.ResumeLayout(False)
        Me.RightPanel.ResumeLayout(False)
        Me.LeftPanel.ResumeLayout(False)
        Me.InnerSplitter.Panel1.ResumeLayout(False)
        Me.InnerSplitter.Panel2.ResumeLayout(False)
        CType(Me.InnerSplitter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BodyPanel.ResumeLayout(False)
        CType(Me.WidthSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RowSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BottomPanel.ResumeLayout(False)
        Me.SidePanel.ResumeLayout(False)
        Me.CellContextMenu.ResumeLayout(False)
        CType(Me.EditSheet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EditSpread, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BottomBorderPanel.ResumeLayout(False)
        Me.TopHeadingPanel.ResumeLayout(False)
        Me.GridContextMenu.ResumeLayout(False)
        CType(Me.DataSheet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSpread, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LeftBorderPanel.ResumeLayout(False)
        Me.FooterPanel.ResumeLayout(False)
        Me.HeaderPanel.ResumeLayout(False)
        Me.HeaderBorderPanel.ResumeLayout(False)
        Me.MainSplitter.Panel1.ResumeLayout(False)
        Me.MainSplitter.Panel2.ResumeLayout(False)
        CType(Me.MainSplitter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OuterPanel.ResumeLayout(False)
        Me.FormBackPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
