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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.FormBackPanel = New GALVITRO2.PanelFormBack()
        Me.ContentPanel = New GALVITRO2.PanelNC()
        Me.CloseButton = New GALVITRO2.ButtonNC()
        Me.MainSplit = New System.Windows.Forms.SplitContainer()
        Me.LeftBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.HeaderPanel = New GALVITRO2.PanelNC()
        Me.FooterPanel = New GALVITRO2.PanelNC()
        Me.RightBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.HeadingPanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.BottomBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.MainSpread = New FarPoint.Win.Spread.FpSpread()
        Me.MainSheet = New FarPoint.Win.Spread.SheetView()
        Me.TitleTextBox = New GALVITRO2.TextBoxNC()
        Me.ValueTextBox = New GALVITRO2.TextBoxNC()
        Me.ResetButton = New GALVITRO2.ButtonNC()
        Me.SecondaryTextBox = New GALVITRO2.TextBoxNC()
        Me.ValueLabel = New GALVITRO2.LabelNC()
        Me.UnitLabel = New GALVITRO2.LabelNC()
        Me.DescriptionLabel = New GALVITRO2.LabelNC()
        Me.SpreadContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextSeparatorOne = New System.Windows.Forms.ToolStripSeparator()
        Me.CutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsertMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextSeparatorTwo = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectAllMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApplyButton = New GALVITRO2.ButtonNC()
        Me.SecondaryHeadingPanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.SecondarySpreadBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.SecondarySpread = New FarPoint.Win.Spread.FpSpread()
        Me.SecondarySheet = New FarPoint.Win.Spread.SheetView()
        Me.SecondaryContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SecondaryCopyMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SecondaryBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.SecondaryPanelLeft = New GALVITRO2.PanelNC()
        Me.SecondaryPanelRight = New GALVITRO2.PanelNC()
        Me.RichTextBox_Notes = New System.Windows.Forms.RichTextBox()
        Me.NotesPanel = New GALVITRO2.PanelNC()
        Me.OrangeButtonOne = New GALVITRO2.ButtonOrange()
        Me.OrangeButtonTwo = New GALVITRO2.ButtonOrange()
        Me.ToolTip = New GALVITRO2.ToolTipNC()
        Me.FirstLabel = New GALVITRO2.LabelNC()
        Me.SecondLabel = New GALVITRO2.LabelNC()
        Me.FirstSpinBox = New GALVITRO2.SpinBoxNC()
        Me.SecondSpinBox = New GALVITRO2.SpinBoxNC()
        Me.FirstActionButton = New GALVITRO2.ButtonNC()
        Me.SecondActionButton = New GALVITRO2.ButtonNC()
        Me.ColumnWidthSpinBox = New GALVITRO2.SpinBoxNC()
        Me.ThirdLabel = New GALVITRO2.LabelNC()
        Me.ThirdPanel = New GALVITRO2.PanelNC()
        Me.FourthLabel = New GALVITRO2.LabelNC()
        Me.FourthPanel = New GALVITRO2.PanelNC()
        Me.BottomSplit = New System.Windows.Forms.SplitContainer()
        Me.BottomPanel = New GALVITRO2.PanelNC()
        Me.BottomHeadingLine = New GALVITRO2.HeadingLine()
        Me.BottomContentPanel = New GALVITRO2.PanelNC()
        Me.MainLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.FifthLabel = New GALVITRO2.LabelNC()
        Me.SixthLabel = New GALVITRO2.LabelNC()
        Me.SecondaryLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.SeventhLabel = New GALVITRO2.LabelNC()
        Me.EighthLabel = New GALVITRO2.LabelNC()
        Me.FooterHeadingLine = New GALVITRO2.HeadingLine()
        Me.FormBackPanel.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        CType(Me.MainSplit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplit.Panel1.SuspendLayout()
        Me.MainSplit.Panel2.SuspendLayout()
        Me.LeftBorderPanel.SuspendLayout()
        Me.HeaderPanel.SuspendLayout()
        Me.FooterPanel.SuspendLayout()
        Me.HeadingPanel.SuspendLayout()
        Me.BottomBorderPanel.SuspendLayout()
        CType(Me.MainSpread, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainSheet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SpreadContextMenu.SuspendLayout()
        Me.SecondaryHeadingPanel.SuspendLayout()
        Me.SecondarySpreadBorderPanel.SuspendLayout()
        CType(Me.SecondarySpread, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SecondarySheet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SecondaryContextMenu.SuspendLayout()
        Me.SecondaryPanelLeft.SuspendLayout()
        Me.SecondaryPanelRight.SuspendLayout()
        Me.NotesPanel.SuspendLayout()
        CType(Me.FirstSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SecondSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnWidthSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ThirdPanel.SuspendLayout()
        Me.FourthPanel.SuspendLayout()
        CType(Me.BottomSplit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BottomSplit.Panel1.SuspendLayout()
        Me.BottomSplit.Panel2.SuspendLayout()
        Me.BottomPanel.SuspendLayout()
        Me.BottomContentPanel.SuspendLayout()
        Me.MainLayout.SuspendLayout()
        Me.SecondaryLayout.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormBackPanel
        '
        Me.FormBackPanel.Controls.Add(Me.MainSplit)
        Me.FormBackPanel.Controls.Add(Me.HeaderPanel)
        Me.FormBackPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FormBackPanel.Padding = New System.Windows.Forms.Padding(5, 0, 5, 5)
        Me.FormBackPanel.Name = "FormBackPanel"
        '
        'ContentPanel
        '
        Me.ContentPanel.Controls.Add(Me.CloseButton)
        Me.ContentPanel.Location = New System.Drawing.Point(8, 8)
        Me.ContentPanel.Size = New System.Drawing.Size(376, 46)
        Me.ContentPanel.TabIndex = 0
        Me.ContentPanel.Name = "ContentPanel"
        '
        'CloseButton
        '
        Me.CloseButton.Location = New System.Drawing.Point(8, 6)
        Me.CloseButton.Size = New System.Drawing.Size(90, 26)
        Me.CloseButton.TabIndex = 0
        Me.CloseButton.Name = "CloseButton"
        '
        'MainSplit
        '
        Me.MainSplit.Panel1.Controls.Add(Me.ContentPanel)
        Me.MainSplit.Panel1.Controls.Add(Me.LeftBorderPanel)
        Me.MainSplit.Panel1.Controls.Add(Me.HeadingPanel)
        Me.MainSplit.Panel1.Controls.Add(Me.SecondaryHeadingPanel)
        Me.MainSplit.Panel1.Controls.Add(Me.SecondaryPanelLeft)
        Me.MainSplit.Panel1.Controls.Add(Me.NotesPanel)
        Me.MainSplit.Panel1.Controls.Add(Me.ThirdPanel)
        Me.MainSplit.Panel1.Controls.Add(Me.FourthPanel)
        Me.MainSplit.Panel1.Controls.Add(Me.BottomContentPanel)
        Me.MainSplit.Panel1.Controls.Add(Me.SecondaryLayout)
        Me.MainSplit.Panel1.AutoScroll = True
        Me.MainSplit.Panel2.Controls.Add(Me.BottomSplit)
        Me.MainSplit.Panel2.AutoScroll = True
        Me.MainSplit.Location = New System.Drawing.Point(0, 0)
        Me.MainSplit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainSplit.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.MainSplit.Size = New System.Drawing.Size(990, 660)
        Me.MainSplit.SplitterDistance = 420
        Me.MainSplit.SplitterWidth = 5
        Me.MainSplit.Name = "MainSplit"
        '
        'LeftBorderPanel
        '
        Me.LeftBorderPanel.Controls.Add(Me.FooterPanel)
        Me.LeftBorderPanel.Location = New System.Drawing.Point(8, 60)
        Me.LeftBorderPanel.Size = New System.Drawing.Size(376, 40)
        Me.LeftBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.LeftBorderPanel.TabIndex = 1
        Me.LeftBorderPanel.Name = "LeftBorderPanel"
        '
        'HeaderPanel
        '
        Me.HeaderPanel.Controls.Add(Me.OrangeButtonOne)
        Me.HeaderPanel.Controls.Add(Me.OrangeButtonTwo)
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderPanel.Size = New System.Drawing.Size(1190, 34)
        Me.HeaderPanel.Name = "HeaderPanel"
        '
        'FooterPanel
        '
        Me.FooterPanel.Controls.Add(Me.RightBorderPanel)
        Me.FooterPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FooterPanel.TabIndex = 0
        Me.FooterPanel.Name = "FooterPanel"
        '
        'RightBorderPanel
        '
        Me.RightBorderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RightBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.RightBorderPanel.TabIndex = 0
        Me.RightBorderPanel.Name = "RightBorderPanel"
        '
        'HeadingPanel
        '
        Me.HeadingPanel.Controls.Add(Me.BottomBorderPanel)
        Me.HeadingPanel.Location = New System.Drawing.Point(8, 106)
        Me.HeadingPanel.Size = New System.Drawing.Size(376, 132)
        Me.HeadingPanel.TabIndex = 2
        Me.HeadingPanel.Name = "HeadingPanel"
        '
        'BottomBorderPanel
        '
        Me.BottomBorderPanel.Controls.Add(Me.TitleTextBox)
        Me.BottomBorderPanel.Controls.Add(Me.ValueTextBox)
        Me.BottomBorderPanel.Controls.Add(Me.ResetButton)
        Me.BottomBorderPanel.Controls.Add(Me.SecondaryTextBox)
        Me.BottomBorderPanel.Controls.Add(Me.ValueLabel)
        Me.BottomBorderPanel.Controls.Add(Me.UnitLabel)
        Me.BottomBorderPanel.Controls.Add(Me.DescriptionLabel)
        Me.BottomBorderPanel.Controls.Add(Me.ApplyButton)
        Me.BottomBorderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BottomBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BottomBorderPanel.TabIndex = 0
        Me.BottomBorderPanel.Name = "BottomBorderPanel"
        '
        'MainSpread
        '
        Me.MainSpread.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainSpread.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MainSpread.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.MainSheet})
        Me.MainSpread.ContextMenuStrip = Me.SpreadContextMenu
        Me.MainSpread.Name = "MainSpread"
        '
        'MainSheet
        '
        Me.MainSheet.Reset()
        Me.MainSheet.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.MainSheet.SheetName = "MainSheet"
        '
        'TitleTextBox
        '
        Me.TitleTextBox.Location = New System.Drawing.Point(8, 6)
        Me.TitleTextBox.Size = New System.Drawing.Size(180, 22)
        Me.TitleTextBox.TabIndex = 0
        Me.TitleTextBox.Name = "TitleTextBox"
        '
        'ValueTextBox
        '
        Me.ValueTextBox.Location = New System.Drawing.Point(196, 6)
        Me.ValueTextBox.Size = New System.Drawing.Size(180, 22)
        Me.ValueTextBox.TabIndex = 1
        Me.ValueTextBox.Name = "ValueTextBox"
        '
        'ResetButton
        '
        Me.ResetButton.Location = New System.Drawing.Point(8, 34)
        Me.ResetButton.Size = New System.Drawing.Size(90, 26)
        Me.ResetButton.TabIndex = 2
        Me.ResetButton.Name = "ResetButton"
        '
        'SecondaryTextBox
        '
        Me.SecondaryTextBox.Location = New System.Drawing.Point(196, 34)
        Me.SecondaryTextBox.Size = New System.Drawing.Size(180, 22)
        Me.SecondaryTextBox.TabIndex = 3
        Me.SecondaryTextBox.Name = "SecondaryTextBox"
        '
        'ValueLabel
        '
        Me.ValueLabel.Location = New System.Drawing.Point(8, 66)
        Me.ValueLabel.Size = New System.Drawing.Size(180, 20)
        Me.ValueLabel.TabIndex = 4
        Me.ValueLabel.Name = "ValueLabel"
        '
        'UnitLabel
        '
        Me.UnitLabel.Location = New System.Drawing.Point(196, 66)
        Me.UnitLabel.Size = New System.Drawing.Size(180, 20)
        Me.UnitLabel.TabIndex = 5
        Me.UnitLabel.Name = "UnitLabel"
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.Location = New System.Drawing.Point(8, 92)
        Me.DescriptionLabel.Size = New System.Drawing.Size(180, 20)
        Me.DescriptionLabel.TabIndex = 6
        Me.DescriptionLabel.Name = "DescriptionLabel"
        '
        'SpreadContextMenu
        '
        Me.SpreadContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyMenuItem, Me.PasteMenuItem, Me.ContextSeparatorOne, Me.CutMenuItem, Me.DeleteMenuItem, Me.InsertMenuItem, Me.ContextSeparatorTwo, Me.SelectAllMenuItem, Me.ClearMenuItem})
        Me.SpreadContextMenu.Name = "SpreadContextMenu"
        '
        'CopyMenuItem
        '
        Me.CopyMenuItem.Name = "CopyMenuItem"
        '
        'PasteMenuItem
        '
        Me.PasteMenuItem.Name = "PasteMenuItem"
        '
        'ContextSeparatorOne
        '
        Me.ContextSeparatorOne.Name = "ContextSeparatorOne"
        '
        'CutMenuItem
        '
        Me.CutMenuItem.Name = "CutMenuItem"
        '
        'DeleteMenuItem
        '
        Me.DeleteMenuItem.Name = "DeleteMenuItem"
        '
        'InsertMenuItem
        '
        Me.InsertMenuItem.Name = "InsertMenuItem"
        '
        'ContextSeparatorTwo
        '
        Me.ContextSeparatorTwo.Name = "ContextSeparatorTwo"
        '
        'SelectAllMenuItem
        '
        Me.SelectAllMenuItem.Name = "SelectAllMenuItem"
        '
        'ClearMenuItem
        '
        Me.ClearMenuItem.Name = "ClearMenuItem"
        '
        'ApplyButton
        '
        Me.ApplyButton.Location = New System.Drawing.Point(196, 92)
        Me.ApplyButton.Size = New System.Drawing.Size(90, 26)
        Me.ApplyButton.TabIndex = 7
        Me.ApplyButton.Name = "ApplyButton"
        '
        'SecondaryHeadingPanel
        '
        Me.SecondaryHeadingPanel.Controls.Add(Me.SecondarySpreadBorderPanel)
        Me.SecondaryHeadingPanel.Location = New System.Drawing.Point(8, 244)
        Me.SecondaryHeadingPanel.Size = New System.Drawing.Size(376, 40)
        Me.SecondaryHeadingPanel.TabIndex = 3
        Me.SecondaryHeadingPanel.Name = "SecondaryHeadingPanel"
        '
        'SecondarySpreadBorderPanel
        '
        Me.SecondarySpreadBorderPanel.Controls.Add(Me.SecondaryBorderPanel)
        Me.SecondarySpreadBorderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SecondarySpreadBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.SecondarySpreadBorderPanel.TabIndex = 0
        Me.SecondarySpreadBorderPanel.Name = "SecondarySpreadBorderPanel"
        '
        'SecondarySpread
        '
        Me.SecondarySpread.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SecondarySpread.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SecondarySpread.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SecondarySheet})
        Me.SecondarySpread.ContextMenuStrip = Me.SecondaryContextMenu
        Me.SecondarySpread.Name = "SecondarySpread"
        '
        'SecondarySheet
        '
        Me.SecondarySheet.Reset()
        Me.SecondarySheet.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.SecondarySheet.SheetName = "SecondarySheet"
        '
        'SecondaryContextMenu
        '
        Me.SecondaryContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SecondaryCopyMenuItem})
        Me.SecondaryContextMenu.Name = "SecondaryContextMenu"
        '
        'SecondaryCopyMenuItem
        '
        Me.SecondaryCopyMenuItem.Name = "SecondaryCopyMenuItem"
        '
        'SecondaryBorderPanel
        '
        Me.SecondaryBorderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SecondaryBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.SecondaryBorderPanel.TabIndex = 0
        Me.SecondaryBorderPanel.Name = "SecondaryBorderPanel"
        '
        'SecondaryPanelLeft
        '
        Me.SecondaryPanelLeft.Controls.Add(Me.SecondaryPanelRight)
        Me.SecondaryPanelLeft.Location = New System.Drawing.Point(8, 290)
        Me.SecondaryPanelLeft.Size = New System.Drawing.Size(376, 100)
        Me.SecondaryPanelLeft.TabIndex = 4
        Me.SecondaryPanelLeft.Name = "SecondaryPanelLeft"
        '
        'SecondaryPanelRight
        '
        Me.SecondaryPanelRight.Controls.Add(Me.RichTextBox_Notes)
        Me.SecondaryPanelRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SecondaryPanelRight.TabIndex = 0
        Me.SecondaryPanelRight.Name = "SecondaryPanelRight"
        '
        'RichTextBox_Notes
        '
        Me.RichTextBox_Notes.Location = New System.Drawing.Point(8, 6)
        Me.RichTextBox_Notes.Size = New System.Drawing.Size(364, 80)
        Me.RichTextBox_Notes.TabIndex = 0
        Me.RichTextBox_Notes.Name = "RichTextBox_Notes"
        '
        'NotesPanel
        '
        Me.NotesPanel.Controls.Add(Me.FirstLabel)
        Me.NotesPanel.Controls.Add(Me.SecondLabel)
        Me.NotesPanel.Controls.Add(Me.FirstSpinBox)
        Me.NotesPanel.Controls.Add(Me.SecondSpinBox)
        Me.NotesPanel.Controls.Add(Me.FirstActionButton)
        Me.NotesPanel.Controls.Add(Me.SecondActionButton)
        Me.NotesPanel.Controls.Add(Me.ColumnWidthSpinBox)
        Me.NotesPanel.Controls.Add(Me.ThirdLabel)
        Me.NotesPanel.Location = New System.Drawing.Point(8, 396)
        Me.NotesPanel.Size = New System.Drawing.Size(376, 128)
        Me.NotesPanel.TabIndex = 5
        Me.NotesPanel.Name = "NotesPanel"
        '
        'OrangeButtonOne
        '
        Me.OrangeButtonOne.Location = New System.Drawing.Point(4, 4)
        Me.OrangeButtonOne.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButtonOne.Name = "OrangeButtonOne"
        '
        'OrangeButtonTwo
        '
        Me.OrangeButtonTwo.Location = New System.Drawing.Point(98, 4)
        Me.OrangeButtonTwo.Size = New System.Drawing.Size(90, 26)
        Me.OrangeButtonTwo.Name = "OrangeButtonTwo"
        '
        'ToolTip
        '
        '
        'FirstLabel
        '
        Me.FirstLabel.Location = New System.Drawing.Point(8, 6)
        Me.FirstLabel.Size = New System.Drawing.Size(180, 20)
        Me.FirstLabel.TabIndex = 0
        Me.FirstLabel.Name = "FirstLabel"
        '
        'SecondLabel
        '
        Me.SecondLabel.Location = New System.Drawing.Point(196, 6)
        Me.SecondLabel.Size = New System.Drawing.Size(180, 20)
        Me.SecondLabel.TabIndex = 1
        Me.SecondLabel.Name = "SecondLabel"
        '
        'FirstSpinBox
        '
        Me.FirstSpinBox.Location = New System.Drawing.Point(8, 32)
        Me.FirstSpinBox.Size = New System.Drawing.Size(80, 22)
        Me.FirstSpinBox.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.FirstSpinBox.Value = New Decimal(New Integer() {4, 0, 0, 0})
        Me.FirstSpinBox.TabIndex = 2
        Me.FirstSpinBox.Name = "FirstSpinBox"
        '
        'SecondSpinBox
        '
        Me.SecondSpinBox.Location = New System.Drawing.Point(196, 32)
        Me.SecondSpinBox.Size = New System.Drawing.Size(80, 22)
        Me.SecondSpinBox.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.SecondSpinBox.TabIndex = 3
        Me.SecondSpinBox.Name = "SecondSpinBox"
        '
        'FirstActionButton
        '
        Me.FirstActionButton.Location = New System.Drawing.Point(8, 60)
        Me.FirstActionButton.Size = New System.Drawing.Size(90, 26)
        Me.FirstActionButton.TabIndex = 4
        Me.FirstActionButton.Name = "FirstActionButton"
        '
        'SecondActionButton
        '
        Me.SecondActionButton.Location = New System.Drawing.Point(196, 60)
        Me.SecondActionButton.Size = New System.Drawing.Size(90, 26)
        Me.SecondActionButton.TabIndex = 5
        Me.SecondActionButton.Name = "SecondActionButton"
        '
        'ColumnWidthSpinBox
        '
        Me.ColumnWidthSpinBox.Location = New System.Drawing.Point(8, 92)
        Me.ColumnWidthSpinBox.Size = New System.Drawing.Size(80, 22)
        Me.ColumnWidthSpinBox.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.ColumnWidthSpinBox.Value = New Decimal(New Integer() {60, 0, 0, 0})
        Me.ColumnWidthSpinBox.TabIndex = 6
        Me.ColumnWidthSpinBox.Name = "ColumnWidthSpinBox"
        '
        'ThirdLabel
        '
        Me.ThirdLabel.Location = New System.Drawing.Point(196, 92)
        Me.ThirdLabel.Size = New System.Drawing.Size(180, 20)
        Me.ThirdLabel.TabIndex = 7
        Me.ThirdLabel.Name = "ThirdLabel"
        '
        'ThirdPanel
        '
        Me.ThirdPanel.Controls.Add(Me.FourthLabel)
        Me.ThirdPanel.Location = New System.Drawing.Point(8, 530)
        Me.ThirdPanel.Size = New System.Drawing.Size(376, 40)
        Me.ThirdPanel.TabIndex = 6
        Me.ThirdPanel.Name = "ThirdPanel"
        '
        'FourthLabel
        '
        Me.FourthLabel.Location = New System.Drawing.Point(8, 6)
        Me.FourthLabel.Size = New System.Drawing.Size(180, 20)
        Me.FourthLabel.TabIndex = 0
        Me.FourthLabel.Name = "FourthLabel"
        '
        'FourthPanel
        '
        Me.FourthPanel.Controls.Add(Me.BottomPanel)
        Me.FourthPanel.Location = New System.Drawing.Point(8, 576)
        Me.FourthPanel.Size = New System.Drawing.Size(376, 40)
        Me.FourthPanel.TabIndex = 7
        Me.FourthPanel.Name = "FourthPanel"
        '
        'BottomSplit
        '
        Me.BottomSplit.Panel1.Controls.Add(Me.MainSpread)
        Me.BottomSplit.Panel1.AutoScroll = True
        Me.BottomSplit.Panel2.Controls.Add(Me.SecondarySpread)
        Me.BottomSplit.Panel2.AutoScroll = True
        Me.BottomSplit.Location = New System.Drawing.Point(0, 0)
        Me.BottomSplit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BottomSplit.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.BottomSplit.Size = New System.Drawing.Size(560, 660)
        Me.BottomSplit.SplitterDistance = 440
        Me.BottomSplit.SplitterWidth = 5
        Me.BottomSplit.Name = "BottomSplit"
        '
        'BottomPanel
        '
        Me.BottomPanel.Controls.Add(Me.BottomHeadingLine)
        Me.BottomPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BottomPanel.TabIndex = 0
        Me.BottomPanel.Name = "BottomPanel"
        '
        'BottomHeadingLine
        '
        Me.BottomHeadingLine.Location = New System.Drawing.Point(8, 6)
        Me.BottomHeadingLine.Size = New System.Drawing.Size(364, 8)
        Me.BottomHeadingLine.TabIndex = 0
        Me.BottomHeadingLine.Name = "BottomHeadingLine"
        '
        'BottomContentPanel
        '
        Me.BottomContentPanel.Controls.Add(Me.MainLayout)
        Me.BottomContentPanel.Location = New System.Drawing.Point(8, 622)
        Me.BottomContentPanel.Size = New System.Drawing.Size(376, 40)
        Me.BottomContentPanel.TabIndex = 8
        Me.BottomContentPanel.Name = "BottomContentPanel"
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.FifthLabel)
        Me.MainLayout.Controls.Add(Me.SixthLabel)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.ColumnCount = 2
        Me.MainLayout.TabIndex = 0
        Me.MainLayout.Name = "MainLayout"
        '
        'FifthLabel
        '
        Me.FifthLabel.Location = New System.Drawing.Point(8, 6)
        Me.FifthLabel.Size = New System.Drawing.Size(180, 20)
        Me.FifthLabel.TabIndex = 0
        Me.FifthLabel.Name = "FifthLabel"
        '
        'SixthLabel
        '
        Me.SixthLabel.Location = New System.Drawing.Point(196, 6)
        Me.SixthLabel.Size = New System.Drawing.Size(180, 20)
        Me.SixthLabel.TabIndex = 1
        Me.SixthLabel.Name = "SixthLabel"
        '
        'SecondaryLayout
        '
        Me.SecondaryLayout.Controls.Add(Me.SeventhLabel)
        Me.SecondaryLayout.Controls.Add(Me.EighthLabel)
        Me.SecondaryLayout.Controls.Add(Me.FooterHeadingLine)
        Me.SecondaryLayout.Location = New System.Drawing.Point(8, 668)
        Me.SecondaryLayout.Size = New System.Drawing.Size(376, 54)
        Me.SecondaryLayout.ColumnCount = 2
        Me.SecondaryLayout.TabIndex = 9
        Me.SecondaryLayout.Name = "SecondaryLayout"
        '
        'SeventhLabel
        '
        Me.SeventhLabel.Location = New System.Drawing.Point(8, 6)
        Me.SeventhLabel.Size = New System.Drawing.Size(180, 20)
        Me.SeventhLabel.TabIndex = 0
        Me.SeventhLabel.Name = "SeventhLabel"
        '
        'EighthLabel
        '
        Me.EighthLabel.Location = New System.Drawing.Point(196, 6)
        Me.EighthLabel.Size = New System.Drawing.Size(180, 20)
        Me.EighthLabel.TabIndex = 1
        Me.EighthLabel.Name = "EighthLabel"
        '
        'FooterHeadingLine
        '
        Me.FooterHeadingLine.Location = New System.Drawing.Point(8, 32)
        Me.FooterHeadingLine.Size = New System.Drawing.Size(364, 8)
        Me.FooterHeadingLine.TabIndex = 2
        Me.FooterHeadingLine.Name = "FooterHeadingLine"
        '
        'Means2SmFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.FormBackPanel)
        MyBase.HelpButton = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Means2SmFrm"
        Me.SecondaryLayout.ResumeLayout(False)
        Me.MainLayout.ResumeLayout(False)
        Me.BottomContentPanel.ResumeLayout(False)
        Me.BottomPanel.ResumeLayout(False)
        Me.BottomSplit.Panel1.ResumeLayout(False)
        Me.BottomSplit.Panel2.ResumeLayout(False)
        CType(Me.BottomSplit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FourthPanel.ResumeLayout(False)
        Me.ThirdPanel.ResumeLayout(False)
        CType(Me.ColumnWidthSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SecondSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FirstSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NotesPanel.ResumeLayout(False)
        Me.SecondaryPanelRight.ResumeLayout(False)
        Me.SecondaryPanelLeft.ResumeLayout(False)
        Me.SecondaryContextMenu.ResumeLayout(False)
        CType(Me.SecondarySheet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SecondarySpread, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SecondarySpreadBorderPanel.ResumeLayout(False)
        Me.SecondaryHeadingPanel.ResumeLayout(False)
        Me.SpreadContextMenu.ResumeLayout(False)
        CType(Me.MainSheet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainSpread, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BottomBorderPanel.ResumeLayout(False)
        Me.HeadingPanel.ResumeLayout(False)
        Me.FooterPanel.ResumeLayout(False)
        Me.HeaderPanel.ResumeLayout(False)
        Me.LeftBorderPanel.ResumeLayout(False)
        Me.MainSplit.Panel1.ResumeLayout(False)
        Me.MainSplit.Panel2.ResumeLayout(False)
        CType(Me.MainSplit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContentPanel.ResumeLayout(False)
        Me.FormBackPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
