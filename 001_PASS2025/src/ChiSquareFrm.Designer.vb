<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ChiSquareFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If components IsNot Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ChiSquareFrm))
        Me.FormBackPanel = New GALVITRO2.PanelFormBack()
        Me.MainSplitter = New System.Windows.Forms.SplitContainer()
        Me.LeftBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.LeftFillPanel = New GALVITRO2.PanelNC()
        Me.TabHostPanel = New GALVITRO2.PanelNC()
        Me.ResultTabs = New GALVITRO2.TabControlNC()
        Me.SpreadTab = New System.Windows.Forms.TabPage()
        Me.SpreadTopBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.SpreadTopFillPanel = New GALVITRO2.PanelNC()
        Me.SpreadHeadingPanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.SpreadBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.ObservedSpread = New FarPoint.Win.Spread.FpSpread()
        Me.ObservedContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ObservedMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ObservedMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ObservedMenuSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ObservedMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ObservedMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ObservedMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ObservedMenuSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ObservedMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ObservedMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ObservedSheet = New FarPoint.Win.Spread.SheetView()
        Me.SpreadButtonPanel = New GALVITRO2.PanelNC()
        Me.RefreshButton = New GALVITRO2.ButtonNC()
        Me.SpreadFooterPanel = New GALVITRO2.PanelNC()
        Me.SpreadFooterLabel = New GALVITRO2.LabelNC()
        Me.SpreadSpacerPanel = New GALVITRO2.PanelNC()
        Me.SpreadSectionBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.SpreadSectionFillPanel = New GALVITRO2.PanelNC()
        Me.InputHeadingPanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.RowCountBox = New GALVITRO2.TextBoxNC()
        Me.ResetButton = New GALVITRO2.ButtonNC()
        Me.RowCountLabel = New GALVITRO2.LabelNC()
        Me.ColumnCountLabel = New GALVITRO2.LabelNC()
        Me.TotalLabel = New GALVITRO2.LabelNC()
        Me.TotalBox = New GALVITRO2.TextBoxNC()
        Me.ChiSquareBox = New GALVITRO2.TextBoxNC()
        Me.ColumnCountBox = New GALVITRO2.TextBoxNC()
        Me.ChiSquareLabel = New GALVITRO2.LabelNC()
        Me.PValueBox = New GALVITRO2.TextBoxNC()
        Me.PValueLabel = New GALVITRO2.LabelNC()
        Me.EffectSizeBox = New GALVITRO2.TextBoxNC()
        Me.EffectSizeLabel = New GALVITRO2.LabelNC()
        Me.DegreesBox = New GALVITRO2.TextBoxNC()
        Me.DegreesLabel = New GALVITRO2.LabelNC()
        Me.InputTab = New System.Windows.Forms.TabPage()
        Me.InputBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.InputFillPanel = New GALVITRO2.PanelNC()
        Me.InputSectionHeadingPanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.ClearButton = New GALVITRO2.ButtonNC()
        Me.SampleCountBox = New GALVITRO2.TextBoxNC()
        Me.GrandTotalLabel = New GALVITRO2.LabelNC()
        Me.SampleCountLabel = New GALVITRO2.LabelNC()
        Me.ExpectedChiSquareLabel = New GALVITRO2.LabelNC()
        Me.GrandTotalBox = New GALVITRO2.TextBoxNC()
        Me.ExpectedChiSquareBox = New GALVITRO2.TextBoxNC()
        Me.ExpectedPValueBox = New GALVITRO2.TextBoxNC()
        Me.ExpectedEffectSizeLabel = New GALVITRO2.LabelNC()
        Me.ExpectedEffectSizeBox = New GALVITRO2.TextBoxNC()
        Me.ExpectedPValueLabel = New GALVITRO2.LabelNC()
        Me.SampleTotalBox = New GALVITRO2.TextBoxNC()
        Me.SampleTotalLabel = New GALVITRO2.LabelNC()
        Me.InputSpacerPanel = New GALVITRO2.PanelNC()
        Me.InputBottomBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.InputBottomFillPanel = New GALVITRO2.PanelNC()
        Me.ExpectedHeadingPanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.ExpectedPanel = New GALVITRO2.PanelNC()
        Me.ExpectedBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.ExpectedSpread = New FarPoint.Win.Spread.FpSpread()
        Me.ExpectedContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ExpectedMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpectedMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpectedMenuSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExpectedMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpectedMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpectedMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpectedMenuSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExpectedMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpectedMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpectedSheet = New FarPoint.Win.Spread.SheetView()
        Me.SpinPanel = New GALVITRO2.PanelNC()
        Me.SampleSpinBox = New GALVITRO2.SpinBoxNC()
        Me.RecalculateButton = New GALVITRO2.ButtonNC()
        Me.SpinLabel = New GALVITRO2.LabelNC()
        Me.ExpectedFooterPanel = New GALVITRO2.PanelNC()
        Me.ExpectedFooterLabel = New GALVITRO2.LabelNC()
        Me.NotesBorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.NotesFillPanel = New GALVITRO2.PanelNC()
        Me.RichTextBox_Notes = New System.Windows.Forms.RichTextBox()
        Me.ButtonPanel = New GALVITRO2.PanelNC()
        Me.InfoButton = New GALVITRO2.ButtonOrange()
        Me.CloseButton = New GALVITRO2.ButtonNC()
        Me.ButtonBarPanel = New GALVITRO2.PanelNC()
        Me.HelpButton = New GALVITRO2.ButtonOrange()
        Me.HintToolTip = New GALVITRO2.ToolTipNC()
        Me.FormBackPanel.SuspendLayout()
        CType(Me.MainSplitter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitter.Panel1.SuspendLayout()
        Me.MainSplitter.Panel2.SuspendLayout()
        Me.MainSplitter.SuspendLayout()
        Me.LeftBorderPanel.SuspendLayout()
        Me.LeftFillPanel.SuspendLayout()
        Me.TabHostPanel.SuspendLayout()
        Me.ResultTabs.SuspendLayout()
        Me.SpreadTab.SuspendLayout()
        Me.SpreadTopBorderPanel.SuspendLayout()
        Me.SpreadTopFillPanel.SuspendLayout()
        Me.SpreadHeadingPanel.SuspendLayout()
        Me.SpreadBorderPanel.SuspendLayout()
        CType(Me.ObservedSpread, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ObservedContextMenu.SuspendLayout()
        CType(Me.ObservedSheet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SpreadButtonPanel.SuspendLayout()
        Me.SpreadFooterPanel.SuspendLayout()
        Me.SpreadSectionBorderPanel.SuspendLayout()
        Me.SpreadSectionFillPanel.SuspendLayout()
        Me.InputHeadingPanel.SuspendLayout()
        Me.InputTab.SuspendLayout()
        Me.InputBorderPanel.SuspendLayout()
        Me.InputFillPanel.SuspendLayout()
        Me.InputSectionHeadingPanel.SuspendLayout()
        Me.InputBottomBorderPanel.SuspendLayout()
        Me.InputBottomFillPanel.SuspendLayout()
        Me.ExpectedHeadingPanel.SuspendLayout()
        Me.ExpectedPanel.SuspendLayout()
        Me.ExpectedBorderPanel.SuspendLayout()
        CType(Me.ExpectedSpread, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ExpectedContextMenu.SuspendLayout()
        CType(Me.ExpectedSheet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SpinPanel.SuspendLayout()
        CType(Me.SampleSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ExpectedFooterPanel.SuspendLayout()
        Me.NotesBorderPanel.SuspendLayout()
        Me.NotesFillPanel.SuspendLayout()
        Me.ButtonPanel.SuspendLayout()
        Me.ButtonBarPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormBackPanel
        '
        Me.FormBackPanel.Controls.Add(Me.MainSplitter)
        Me.FormBackPanel.Controls.Add(Me.ButtonPanel)
        Me.FormBackPanel.Controls.Add(Me.ButtonBarPanel)
        Me.FormBackPanel.Location = New System.Drawing.Point(0, 0)
        Me.FormBackPanel.Name = "FormBackPanel"
        Me.FormBackPanel.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.FormBackPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(75), ConstantTable2.ConstantHashValue(3182))
        Me.FormBackPanel.TabIndex = 0
        '
        'MainSplitter
        '
        Me.MainSplitter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainSplitter.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.MainSplitter.Location = New System.Drawing.Point(5, ConstantTable2.ConstantHashValue(30))
        Me.MainSplitter.Name = "MainSplitter"
        '
        'MainSplitter.Panel1
        '
        Me.MainSplitter.Panel1.AutoScroll = True
        Me.MainSplitter.Panel1.Controls.Add(Me.LeftBorderPanel)
        Me.MainSplitter.Panel1MinSize = 0
        '
        'MainSplitter.Panel2
        '
        Me.MainSplitter.Panel2.Controls.Add(Me.NotesBorderPanel)
        Me.MainSplitter.Panel2MinSize = 0
        Me.MainSplitter.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(133), ConstantTable2.ConstantHashValue(3447))
        Me.MainSplitter.SplitterDistance = ConstantTable2.ConstantHashValue(3306)
        Me.MainSplitter.SplitterWidth = 5
        Me.MainSplitter.TabIndex = 0
        '
        'LeftBorderPanel
        '
        Me.LeftBorderPanel.Controls.Add(Me.LeftFillPanel)
        Me.LeftBorderPanel.Location = New System.Drawing.Point(0, 0)
        Me.LeftBorderPanel.Name = "LeftBorderPanel"
        Me.LeftBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.LeftBorderPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3306), ConstantTable2.ConstantHashValue(3447))
        Me.LeftBorderPanel.TabIndex = 2
        '
        'LeftFillPanel
        '
        Me.LeftFillPanel.AutoScroll = True
        Me.LeftFillPanel.BackColor = System.Drawing.Color.White
        Me.LeftFillPanel.Controls.Add(Me.TabHostPanel)
        Me.LeftFillPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LeftFillPanel.Location = New System.Drawing.Point(1, 1)
        Me.LeftFillPanel.Name = "LeftFillPanel"
        Me.LeftFillPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3304), ConstantTable2.ConstantHashValue(3445))
        Me.LeftFillPanel.TabIndex = 1
        '
        'TabHostPanel
        '
        Me.TabHostPanel.AutoScroll = True
        Me.TabHostPanel.Controls.Add(Me.ResultTabs)
        Me.TabHostPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabHostPanel.Location = New System.Drawing.Point(0, 0)
        Me.TabHostPanel.Name = "TabHostPanel"
        Me.TabHostPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.TabHostPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3304), ConstantTable2.ConstantHashValue(3445))
        Me.TabHostPanel.TabIndex = 0
        '
        'ResultTabs
        '
        Me.ResultTabs.Controls.Add(Me.SpreadTab)
        Me.ResultTabs.Controls.Add(Me.InputTab)
        Me.ResultTabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ResultTabs.Location = New System.Drawing.Point(10, 10)
        Me.ResultTabs.Margin = New System.Windows.Forms.Padding(5)
        Me.ResultTabs.Name = "ResultTabs"
        Me.ResultTabs.SelectedIndex = 0
        Me.ResultTabs.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3430), ConstantTable2.ConstantHashValue(2708))
        Me.ResultTabs.TabIndex = 0
        '
        'SpreadTab
        '
        Me.SpreadTab.Controls.Add(Me.SpreadTopBorderPanel)
        Me.SpreadTab.Controls.Add(Me.SpreadSpacerPanel)
        Me.SpreadTab.Controls.Add(Me.SpreadSectionBorderPanel)
        Me.SpreadTab.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(88))
        Me.SpreadTab.Name = "SpreadTab"
        Me.SpreadTab.Padding = New System.Windows.Forms.Padding(5)
        Me.SpreadTab.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(4535), ConstantTable2.ConstantHashValue(178))
        Me.SpreadTab.TabIndex = 0
        Me.SpreadTab.Text = "Data"
        Me.SpreadTab.UseVisualStyleBackColor = True
        '
        'SpreadTopBorderPanel
        '
        Me.SpreadTopBorderPanel.Controls.Add(Me.SpreadTopFillPanel)
        Me.SpreadTopBorderPanel.Location = New System.Drawing.Point(5, 5)
        Me.SpreadTopBorderPanel.Name = "SpreadTopBorderPanel"
        Me.SpreadTopBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.SpreadTopBorderPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3254), ConstantTable2.ConstantHashValue(180))
        Me.SpreadTopBorderPanel.TabIndex = 2
        '
        'SpreadTopFillPanel
        '
        Me.SpreadTopFillPanel.BackColor = System.Drawing.Color.White
        Me.SpreadTopFillPanel.Controls.Add(Me.SpreadHeadingPanel)
        Me.SpreadTopFillPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SpreadTopFillPanel.Location = New System.Drawing.Point(1, 1)
        Me.SpreadTopFillPanel.Name = "SpreadTopFillPanel"
        Me.SpreadTopFillPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.SpreadTopFillPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(2673), ConstantTable2.ConstantHashValue(298))
        Me.SpreadTopFillPanel.TabIndex = 0
        '
        'SpreadHeadingPanel
        '
        Me.SpreadHeadingPanel.Controls.Add(Me.SpreadBorderPanel)
        Me.SpreadHeadingPanel.Controls.Add(Me.SpreadButtonPanel)
        Me.SpreadHeadingPanel.Controls.Add(Me.SpreadFooterPanel)
        Me.SpreadHeadingPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SpreadHeadingPanel.LabelText = "Essentials - Category - Chi-Square"
        Me.SpreadHeadingPanel.Location = New System.Drawing.Point(10, 10)
        Me.SpreadHeadingPanel.Name = "SpreadHeadingPanel"
        Me.SpreadHeadingPanel.Padding = New System.Windows.Forms.Padding(3, 10, 3, 0)
        Me.SpreadHeadingPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1252), ConstantTable2.ConstantHashValue(290))
        Me.SpreadHeadingPanel.TabIndex = 1
        '
        'SpreadBorderPanel
        '
        Me.SpreadBorderPanel.Controls.Add(Me.ObservedSpread)
        Me.SpreadBorderPanel.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(27))
        Me.SpreadBorderPanel.Name = "SpreadBorderPanel"
        Me.SpreadBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.SpreadBorderPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(4291), ConstantTable2.ConstantHashValue(659))
        Me.SpreadBorderPanel.TabIndex = 1
        '
        'ObservedSpread
        '
        Me.ObservedSpread.AccessibleDescription = ""
        Me.ObservedSpread.AllowUserZoom = False
        Me.ObservedSpread.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ObservedSpread.ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.AsNeeded
        Me.ObservedSpread.ContextMenuStrip = Me.ObservedContextMenu
        Me.ObservedSpread.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ObservedSpread.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.ObservedSpread.Location = New System.Drawing.Point(1, 1)
        Me.ObservedSpread.Name = "ObservedSpread"
        Me.ObservedSpread.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.AsNeeded
        Me.ObservedSpread.ScrollBarShowMax = False
        Me.ObservedSpread.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.ObservedSheet})
        Me.ObservedSpread.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1986), ConstantTable2.ConstantHashValue(843))
        Me.ObservedSpread.TabIndex = 1
        Me.ObservedSpread.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'ObservedContextMenu
        '
        Me.ObservedContextMenu.Font = New System.Drawing.Font("Arial Rounded MT Bold", ConstantTable2.ConstantSingleValue(23))
        Me.ObservedContextMenu.ImageScalingSize = New System.Drawing.Size(ConstantTable2.ConstantHashValue(65), ConstantTable2.ConstantHashValue(65))
        Me.ObservedContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ObservedMenuItem1, Me.ObservedMenuItem2, Me.ObservedMenuSeparator1, Me.ObservedMenuItem3, Me.ObservedMenuItem4, Me.ObservedMenuItem5, Me.ObservedMenuSeparator2, Me.ObservedMenuItem6, Me.ObservedMenuItem7})
        Me.ObservedContextMenu.Name = "ObservedContextMenu"
        Me.ObservedContextMenu.ShowImageMargin = False
        Me.ObservedContextMenu.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(2397), ConstantTable2.ConstantHashValue(218))
        '
        'ObservedMenuItem1
        '
        Me.ObservedMenuItem1.Name = "ObservedMenuItem1"
        Me.ObservedMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.ObservedMenuItem1.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1880), ConstantTable2.ConstantHashValue(120))
        Me.ObservedMenuItem1.Text = "&Cut"
        '
        'ObservedMenuItem2
        '
        Me.ObservedMenuItem2.Name = "ObservedMenuItem2"
        Me.ObservedMenuItem2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.ObservedMenuItem2.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1880), ConstantTable2.ConstantHashValue(120))
        Me.ObservedMenuItem2.Text = "Copy"
        '
        'ObservedMenuSeparator1
        '
        Me.ObservedMenuSeparator1.Name = "ObservedMenuSeparator1"
        Me.ObservedMenuSeparator1.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(633), 6)
        '
        'ObservedMenuItem3
        '
        Me.ObservedMenuItem3.Name = "ObservedMenuItem3"
        Me.ObservedMenuItem3.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.ObservedMenuItem3.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1880), ConstantTable2.ConstantHashValue(120))
        Me.ObservedMenuItem3.Text = "Paste"
        '
        'ObservedMenuItem4
        '
        Me.ObservedMenuItem4.Name = "ObservedMenuItem4"
        Me.ObservedMenuItem4.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Insert), System.Windows.Forms.Keys)
        Me.ObservedMenuItem4.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1880), ConstantTable2.ConstantHashValue(120))
        Me.ObservedMenuItem4.Text = "Insert Row"
        '
        'ObservedMenuItem5
        '
        Me.ObservedMenuItem5.Name = "ObservedMenuItem5"
        Me.ObservedMenuItem5.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Delete), System.Windows.Forms.Keys)
        Me.ObservedMenuItem5.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1880), ConstantTable2.ConstantHashValue(120))
        Me.ObservedMenuItem5.Text = "Delete Row"
        '
        'ObservedMenuSeparator2
        '
        Me.ObservedMenuSeparator2.Name = "ObservedMenuSeparator2"
        Me.ObservedMenuSeparator2.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(633), 6)
        '
        'ObservedMenuItem6
        '
        Me.ObservedMenuItem6.Name = "ObservedMenuItem6"
        Me.ObservedMenuItem6.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1880), ConstantTable2.ConstantHashValue(120))
        Me.ObservedMenuItem6.Text = "Clear All Cells"
        '
        'ObservedMenuItem7
        '
        Me.ObservedMenuItem7.Name = "ObservedMenuItem7"
        Me.ObservedMenuItem7.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1880), ConstantTable2.ConstantHashValue(120))
        Me.ObservedMenuItem7.Text = "Select All"
        '
        'ObservedSheet
        '
        Me.ObservedSheet.Reset()
        Me.ObservedSheet.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.ObservedSheet.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.ObservedSheet.ColumnCount = 541
        Me.ObservedSheet.RowCount = 541
        Me.ObservedSheet.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.ObservedSheet.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.ObservedSheet.ColumnFooter.DefaultStyle.Locked = False
        Me.ObservedSheet.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.ObservedSheet.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.ObservedSheet.ColumnFooterSheetCornerStyle.Locked = False
        Me.ObservedSheet.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Numbers
        Me.ObservedSheet.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.ObservedSheet.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.ObservedSheet.ColumnHeader.DefaultStyle.Locked = False
        Me.ObservedSheet.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.ObservedSheet.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.ObservedSheet.DefaultStyle.Locked = False
        Me.ObservedSheet.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.ObservedSheet.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.ObservedSheet.FilterBar.DefaultStyle.Locked = False
        Me.ObservedSheet.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.ObservedSheet.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.ObservedSheet.FilterBarHeaderStyle.Locked = False
        Me.ObservedSheet.GrayAreaBackColor = System.Drawing.Color.Gray
        Me.ObservedSheet.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.ObservedSheet.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.ObservedSheet.RowHeader.DefaultStyle.Locked = False
        Me.ObservedSheet.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.ObservedSheet.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.ObservedSheet.SheetCornerStyle.Locked = False
        Me.ObservedSheet.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ObservedSheet.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'SpreadButtonPanel
        '
        Me.SpreadButtonPanel.Controls.Add(Me.RefreshButton)
        Me.SpreadButtonPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SpreadButtonPanel.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(2422))
        Me.SpreadButtonPanel.Name = "SpreadButtonPanel"
        Me.SpreadButtonPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(4291), ConstantTable2.ConstantHashValue(10))
        Me.SpreadButtonPanel.TabIndex = 4
        '
        'RefreshButton
        '
        Me.RefreshButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RefreshButton.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(734), 2)
        Me.RefreshButton.Name = "RefreshButton"
        Me.RefreshButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(30))
        Me.RefreshButton.TabIndex = 1
        Me.RefreshButton.Tag = "devGetMostRecentDataSRB;devGetMostRecentDataSRB;;devGetMostRecentDataSRB;devGetMo" &
    "stRecentDataSRB;"
        Me.RefreshButton.Text = "&Enter Data"
        Me.RefreshButton.UseVisualStyleBackColor = True
        '
        'SpreadFooterPanel
        '
        Me.SpreadFooterPanel.Controls.Add(Me.SpreadFooterLabel)
        Me.SpreadFooterPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.SpreadFooterPanel.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(102))
        Me.SpreadFooterPanel.Name = "SpreadFooterPanel"
        Me.SpreadFooterPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(4291), ConstantTable2.ConstantHashValue(64))
        Me.SpreadFooterPanel.TabIndex = 3
        '
        'SpreadFooterLabel
        '
        Me.SpreadFooterLabel.AutoSize = True
        Me.SpreadFooterLabel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(161), 0)
        Me.SpreadFooterLabel.Name = "SpreadFooterLabel"
        Me.SpreadFooterLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1517), ConstantTable2.ConstantHashValue(26))
        Me.SpreadFooterLabel.TabIndex = 0
        Me.SpreadFooterLabel.Text = "-----------------             -----------------    Output Tab    ----------------"
        '
        'SpreadSpacerPanel
        '
        Me.SpreadSpacerPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SpreadSpacerPanel.Location = New System.Drawing.Point(5, ConstantTable2.ConstantHashValue(518))
        Me.SpreadSpacerPanel.Name = "SpreadSpacerPanel"
        Me.SpreadSpacerPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3254), 5)
        Me.SpreadSpacerPanel.TabIndex = 4
        '
        'SpreadSectionBorderPanel
        '
        Me.SpreadSectionBorderPanel.Controls.Add(Me.SpreadSectionFillPanel)
        Me.SpreadSectionBorderPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SpreadSectionBorderPanel.Location = New System.Drawing.Point(5, ConstantTable2.ConstantHashValue(745))
        Me.SpreadSectionBorderPanel.Name = "SpreadSectionBorderPanel"
        Me.SpreadSectionBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.SpreadSectionBorderPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3254), ConstantTable2.ConstantHashValue(728))
        Me.SpreadSectionBorderPanel.TabIndex = 3
        '
        'SpreadSectionFillPanel
        '
        Me.SpreadSectionFillPanel.BackColor = System.Drawing.Color.White
        Me.SpreadSectionFillPanel.Controls.Add(Me.InputHeadingPanel)
        Me.SpreadSectionFillPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SpreadSectionFillPanel.Location = New System.Drawing.Point(1, 1)
        Me.SpreadSectionFillPanel.Name = "SpreadSectionFillPanel"
        Me.SpreadSectionFillPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.SpreadSectionFillPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(2673), ConstantTable2.ConstantHashValue(614))
        Me.SpreadSectionFillPanel.TabIndex = 0
        '
        'InputHeadingPanel
        '
        Me.InputHeadingPanel.Controls.Add(Me.RowCountBox)
        Me.InputHeadingPanel.Controls.Add(Me.ResetButton)
        Me.InputHeadingPanel.Controls.Add(Me.RowCountLabel)
        Me.InputHeadingPanel.Controls.Add(Me.ColumnCountLabel)
        Me.InputHeadingPanel.Controls.Add(Me.ChiSquareBox)
        Me.InputHeadingPanel.Controls.Add(Me.TotalLabel)
        Me.InputHeadingPanel.Controls.Add(Me.TotalBox)
        Me.InputHeadingPanel.Controls.Add(Me.ColumnCountBox)
        Me.InputHeadingPanel.Controls.Add(Me.ChiSquareLabel)
        Me.InputHeadingPanel.Controls.Add(Me.PValueBox)
        Me.InputHeadingPanel.Controls.Add(Me.PValueLabel)
        Me.InputHeadingPanel.Controls.Add(Me.EffectSizeBox)
        Me.InputHeadingPanel.Controls.Add(Me.EffectSizeLabel)
        Me.InputHeadingPanel.Controls.Add(Me.DegreesBox)
        Me.InputHeadingPanel.Controls.Add(Me.DegreesLabel)
        Me.InputHeadingPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InputHeadingPanel.LabelText = "Results"
        Me.InputHeadingPanel.Location = New System.Drawing.Point(10, 10)
        Me.InputHeadingPanel.Name = "InputHeadingPanel"
        Me.InputHeadingPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1252), ConstantTable2.ConstantHashValue(526))
        Me.InputHeadingPanel.TabIndex = 5
        '
        'RowCountBox
        '
        Me.RowCountBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.RowCountBox.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(164), ConstantTable2.ConstantHashValue(248))
        Me.RowCountBox.Name = "RowCountBox"
        Me.RowCountBox.ReadOnly = True
        Me.RowCountBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(212), ConstantTable2.ConstantHashValue(87))
        Me.RowCountBox.TabIndex = 5
        Me.RowCountBox.TabStop = False
        '
        'ResetButton
        '
        Me.ResetButton.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(580), ConstantTable2.ConstantHashValue(303))
        Me.ResetButton.Name = "ResetButton"
        Me.ResetButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(5), ConstantTable2.ConstantHashValue(66))
        Me.ResetButton.TabIndex = ConstantTable2.ConstantHashValue(26)
        Me.ResetButton.Tag = ""
        Me.ResetButton.Text = "&Clear"
        Me.ResetButton.UseVisualStyleBackColor = True
        '
        'RowCountLabel
        '
        Me.RowCountLabel.AutoSize = True
        Me.RowCountLabel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(65), ConstantTable2.ConstantHashValue(214))
        Me.RowCountLabel.Name = "RowCountLabel"
        Me.RowCountLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(41), ConstantTable2.ConstantHashValue(26))
        Me.RowCountLabel.TabIndex = 2
        Me.RowCountLabel.Text = "p -"
        Me.RowCountLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ColumnCountLabel
        '
        Me.ColumnCountLabel.AutoSize = True
        Me.ColumnCountLabel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(65), ConstantTable2.ConstantHashValue(21))
        Me.ColumnCountLabel.Name = "ColumnCountLabel"
        Me.ColumnCountLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(118), ConstantTable2.ConstantHashValue(26))
        Me.ColumnCountLabel.TabIndex = 4
        Me.ColumnCountLabel.Text = "Count (n) ="
        Me.ColumnCountLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TotalLabel
        '
        Me.TotalLabel.AutoSize = True
        Me.TotalLabel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(659), ConstantTable2.ConstantHashValue(21))
        Me.TotalLabel.Name = "TotalLabel"
        Me.TotalLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(249), ConstantTable2.ConstantHashValue(26))
        Me.TotalLabel.TabIndex = 8
        Me.TotalLabel.Text = "Pearson Chi-Square Term ="
        Me.TotalLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TotalBox
        '
        Me.TotalBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.TotalBox.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(164), ConstantTable2.ConstantHashValue(20))
        Me.TotalBox.Name = "TotalBox"
        Me.TotalBox.ReadOnly = True
        Me.TotalBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(212), ConstantTable2.ConstantHashValue(87))
        Me.TotalBox.TabIndex = 3
        Me.TotalBox.TabStop = False
        '
        'ChiSquareBox
        '
        Me.ChiSquareBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChiSquareBox.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(20))
        Me.ChiSquareBox.Name = "ChiSquareBox"
        Me.ChiSquareBox.ReadOnly = True
        Me.ChiSquareBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(212), ConstantTable2.ConstantHashValue(87))
        Me.ChiSquareBox.TabIndex = 9
        Me.ChiSquareBox.TabStop = False
        '
        'ColumnCountBox
        '
        Me.ColumnCountBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.ColumnCountBox.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(164), ConstantTable2.ConstantHashValue(47))
        Me.ColumnCountBox.Name = "ColumnCountBox"
        Me.ColumnCountBox.ReadOnly = True
        Me.ColumnCountBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(212), ConstantTable2.ConstantHashValue(87))
        Me.ColumnCountBox.TabIndex = 7
        Me.ColumnCountBox.TabStop = False
        '
        'ChiSquareLabel
        '
        Me.ChiSquareLabel.AutoSize = True
        Me.ChiSquareLabel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1495), ConstantTable2.ConstantHashValue(81))
        Me.ChiSquareLabel.Name = "ChiSquareLabel"
        Me.ChiSquareLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(30), ConstantTable2.ConstantHashValue(26))
        Me.ChiSquareLabel.TabIndex = 10
        Me.ChiSquareLabel.Text = "w ="
        Me.ChiSquareLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PValueBox
        '
        Me.PValueBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.PValueBox.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(47))
        Me.PValueBox.Name = "PValueBox"
        Me.PValueBox.ReadOnly = True
        Me.PValueBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(212), ConstantTable2.ConstantHashValue(87))
        Me.PValueBox.TabIndex = ConstantTable2.ConstantHashValue(48)
        Me.PValueBox.TabStop = False
        '
        'PValueLabel
        '
        Me.PValueLabel.AutoSize = True
        Me.PValueLabel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1495), ConstantTable2.ConstantHashValue(46))
        Me.PValueLabel.Name = "PValueLabel"
        Me.PValueLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(96), ConstantTable2.ConstantHashValue(26))
        Me.PValueLabel.TabIndex = ConstantTable2.ConstantHashValue(31)
        Me.PValueLabel.Text = "Probability ="
        Me.PValueLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EffectSizeBox
        '
        Me.EffectSizeBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.EffectSizeBox.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(335))
        Me.EffectSizeBox.Name = "EffectSizeBox"
        Me.EffectSizeBox.ReadOnly = True
        Me.EffectSizeBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(212), ConstantTable2.ConstantHashValue(87))
        Me.EffectSizeBox.TabIndex = ConstantTable2.ConstantHashValue(67)
        Me.EffectSizeBox.TabStop = False
        '
        'EffectSizeLabel
        '
        Me.EffectSizeLabel.AutoSize = True
        Me.EffectSizeLabel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(65), ConstantTable2.ConstantHashValue(44))
        Me.EffectSizeLabel.Name = "EffectSizeLabel"
        Me.EffectSizeLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(90), ConstantTable2.ConstantHashValue(26))
        Me.EffectSizeLabel.TabIndex = 6
        Me.EffectSizeLabel.Text = "Effect Size ="
        Me.EffectSizeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DegreesBox
        '
        Me.DegreesBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.DegreesBox.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(248))
        Me.DegreesBox.Name = "DegreesBox"
        Me.DegreesBox.ReadOnly = True
        Me.DegreesBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(212), ConstantTable2.ConstantHashValue(87))
        Me.DegreesBox.TabIndex = 11
        Me.DegreesBox.TabStop = False
        '
        'DegreesLabel
        '
        Me.DegreesLabel.AutoSize = True
        Me.DegreesLabel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(1495), ConstantTable2.ConstantHashValue(214))
        Me.DegreesLabel.Name = "DegreesLabel"
        Me.DegreesLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(44), ConstantTable2.ConstantHashValue(26))
        Me.DegreesLabel.TabIndex = ConstantTable2.ConstantHashValue(18)
        Me.DegreesLabel.Text = "DF ="
        Me.DegreesLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'InputTab
        '
        Me.InputTab.Controls.Add(Me.InputBorderPanel)
        Me.InputTab.Controls.Add(Me.InputSpacerPanel)
        Me.InputTab.Controls.Add(Me.InputBottomBorderPanel)
        Me.InputTab.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(88))
        Me.InputTab.Name = "InputTab"
        Me.InputTab.Padding = New System.Windows.Forms.Padding(5)
        Me.InputTab.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(4535), ConstantTable2.ConstantHashValue(178))
        Me.InputTab.TabIndex = 1
        Me.InputTab.Text = "Goodness of Fit"
        Me.InputTab.UseVisualStyleBackColor = True
        '
        'InputBorderPanel
        '
        Me.InputBorderPanel.Controls.Add(Me.InputFillPanel)
        Me.InputBorderPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(71), 5)
        Me.InputBorderPanel.Name = "InputBorderPanel"
        Me.InputBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.InputBorderPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(2059), ConstantTable2.ConstantHashValue(154))
        Me.InputBorderPanel.TabIndex = 5
        '
        'InputFillPanel
        '
        Me.InputFillPanel.BackColor = System.Drawing.Color.White
        Me.InputFillPanel.Controls.Add(Me.InputSectionHeadingPanel)
        Me.InputFillPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InputFillPanel.Location = New System.Drawing.Point(1, 1)
        Me.InputFillPanel.Name = "InputFillPanel"
        Me.InputFillPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.InputFillPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(265), ConstantTable2.ConstantHashValue(997))
        Me.InputFillPanel.TabIndex = 0
        '
        'InputSectionHeadingPanel
        '
        Me.InputSectionHeadingPanel.Controls.Add(Me.ClearButton)
        Me.InputSectionHeadingPanel.Controls.Add(Me.SampleCountBox)
        Me.InputSectionHeadingPanel.Controls.Add(Me.GrandTotalLabel)
        Me.InputSectionHeadingPanel.Controls.Add(Me.SampleCountLabel)
        Me.InputSectionHeadingPanel.Controls.Add(Me.ExpectedChiSquareBox)
        Me.InputSectionHeadingPanel.Controls.Add(Me.ExpectedChiSquareLabel)
        Me.InputSectionHeadingPanel.Controls.Add(Me.GrandTotalBox)
        Me.InputSectionHeadingPanel.Controls.Add(Me.ExpectedPValueBox)
        Me.InputSectionHeadingPanel.Controls.Add(Me.ExpectedEffectSizeLabel)
        Me.InputSectionHeadingPanel.Controls.Add(Me.ExpectedEffectSizeBox)
        Me.InputSectionHeadingPanel.Controls.Add(Me.ExpectedPValueLabel)
        Me.InputSectionHeadingPanel.Controls.Add(Me.SampleTotalBox)
        Me.InputSectionHeadingPanel.Controls.Add(Me.SampleTotalLabel)
        Me.InputSectionHeadingPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InputSectionHeadingPanel.LabelText = "Results"
        Me.InputSectionHeadingPanel.Location = New System.Drawing.Point(10, 10)
        Me.InputSectionHeadingPanel.Name = "InputSectionHeadingPanel"
        Me.InputSectionHeadingPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(708), ConstantTable2.ConstantHashValue(3211))
        Me.InputSectionHeadingPanel.TabIndex = 0
        '
        'ClearButton
        '
        Me.ClearButton.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(499), ConstantTable2.ConstantHashValue(1184))
        Me.ClearButton.Name = "ClearButton"
        Me.ClearButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(212), ConstantTable2.ConstantHashValue(206))
        Me.ClearButton.TabIndex = ConstantTable2.ConstantHashValue(48)
        Me.ClearButton.Tag = ""
        Me.ClearButton.Text = "&Clear"
        Me.ClearButton.UseVisualStyleBackColor = True
        '
        'SampleCountBox
        '
        Me.SampleCountBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.SampleCountBox.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(499), ConstantTable2.ConstantHashValue(101))
        Me.SampleCountBox.Name = "SampleCountBox"
        Me.SampleCountBox.ReadOnly = True
        Me.SampleCountBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(212), ConstantTable2.ConstantHashValue(87))
        Me.SampleCountBox.TabIndex = 4
        Me.SampleCountBox.TabStop = False
        '
        'GrandTotalLabel
        '
        Me.GrandTotalLabel.AutoSize = True
        Me.GrandTotalLabel.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(90))
        Me.GrandTotalLabel.Name = "GrandTotalLabel"
        Me.GrandTotalLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(41), ConstantTable2.ConstantHashValue(26))
        Me.GrandTotalLabel.TabIndex = 1
        Me.GrandTotalLabel.Text = "p -"
        Me.GrandTotalLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SampleCountLabel
        '
        Me.SampleCountLabel.AutoSize = True
        Me.SampleCountLabel.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(112))
        Me.SampleCountLabel.Name = "SampleCountLabel"
        Me.SampleCountLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(118), ConstantTable2.ConstantHashValue(26))
        Me.SampleCountLabel.TabIndex = 3
        Me.SampleCountLabel.Text = "Count (n) ="
        Me.SampleCountLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ExpectedChiSquareLabel
        '
        Me.ExpectedChiSquareLabel.AutoSize = True
        Me.ExpectedChiSquareLabel.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(1000))
        Me.ExpectedChiSquareLabel.Name = "ExpectedChiSquareLabel"
        Me.ExpectedChiSquareLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(249), ConstantTable2.ConstantHashValue(26))
        Me.ExpectedChiSquareLabel.TabIndex = 5
        Me.ExpectedChiSquareLabel.Text = "Pearson Chi-Square Term ="
        Me.ExpectedChiSquareLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GrandTotalBox
        '
        Me.GrandTotalBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.GrandTotalBox.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(499), ConstantTable2.ConstantHashValue(102))
        Me.GrandTotalBox.Name = "GrandTotalBox"
        Me.GrandTotalBox.ReadOnly = True
        Me.GrandTotalBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(212), ConstantTable2.ConstantHashValue(87))
        Me.GrandTotalBox.TabIndex = 2
        Me.GrandTotalBox.TabStop = False
        '
        'ExpectedChiSquareBox
        '
        Me.ExpectedChiSquareBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExpectedChiSquareBox.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(499), ConstantTable2.ConstantHashValue(499))
        Me.ExpectedChiSquareBox.Name = "ExpectedChiSquareBox"
        Me.ExpectedChiSquareBox.ReadOnly = True
        Me.ExpectedChiSquareBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(212), ConstantTable2.ConstantHashValue(87))
        Me.ExpectedChiSquareBox.TabIndex = 6
        Me.ExpectedChiSquareBox.TabStop = False
        '
        'ExpectedPValueBox
        '
        Me.ExpectedPValueBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExpectedPValueBox.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(499), ConstantTable2.ConstantHashValue(261))
        Me.ExpectedPValueBox.Name = "ExpectedPValueBox"
        Me.ExpectedPValueBox.ReadOnly = True
        Me.ExpectedPValueBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(212), ConstantTable2.ConstantHashValue(87))
        Me.ExpectedPValueBox.TabIndex = 10
        Me.ExpectedPValueBox.TabStop = False
        '
        'ExpectedEffectSizeLabel
        '
        Me.ExpectedEffectSizeLabel.AutoSize = True
        Me.ExpectedEffectSizeLabel.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(845))
        Me.ExpectedEffectSizeLabel.Name = "ExpectedEffectSizeLabel"
        Me.ExpectedEffectSizeLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(30), ConstantTable2.ConstantHashValue(26))
        Me.ExpectedEffectSizeLabel.TabIndex = 7
        Me.ExpectedEffectSizeLabel.Text = "w ="
        Me.ExpectedEffectSizeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ExpectedEffectSizeBox
        '
        Me.ExpectedEffectSizeBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExpectedEffectSizeBox.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(499), ConstantTable2.ConstantHashValue(1790))
        Me.ExpectedEffectSizeBox.Name = "ExpectedEffectSizeBox"
        Me.ExpectedEffectSizeBox.ReadOnly = True
        Me.ExpectedEffectSizeBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(212), ConstantTable2.ConstantHashValue(87))
        Me.ExpectedEffectSizeBox.TabIndex = ConstantTable2.ConstantHashValue(31)
        Me.ExpectedEffectSizeBox.TabStop = False
        '
        'ExpectedPValueLabel
        '
        Me.ExpectedPValueLabel.AutoSize = True
        Me.ExpectedPValueLabel.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(527))
        Me.ExpectedPValueLabel.Name = "ExpectedPValueLabel"
        Me.ExpectedPValueLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(96), ConstantTable2.ConstantHashValue(26))
        Me.ExpectedPValueLabel.TabIndex = 9
        Me.ExpectedPValueLabel.Text = "Probability ="
        Me.ExpectedPValueLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SampleTotalBox
        '
        Me.SampleTotalBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.SampleTotalBox.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(499), ConstantTable2.ConstantHashValue(39))
        Me.SampleTotalBox.Name = "SampleTotalBox"
        Me.SampleTotalBox.ReadOnly = True
        Me.SampleTotalBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(212), ConstantTable2.ConstantHashValue(87))
        Me.SampleTotalBox.TabIndex = 8
        Me.SampleTotalBox.TabStop = False
        '
        'SampleTotalLabel
        '
        Me.SampleTotalLabel.AutoSize = True
        Me.SampleTotalLabel.Location = New System.Drawing.Point(1, ConstantTable2.ConstantHashValue(523))
        Me.SampleTotalLabel.Name = "SampleTotalLabel"
        Me.SampleTotalLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(44), ConstantTable2.ConstantHashValue(26))
        Me.SampleTotalLabel.TabIndex = 11
        Me.SampleTotalLabel.Text = "DF ="
        Me.SampleTotalLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'InputSpacerPanel
        '
        Me.InputSpacerPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.InputSpacerPanel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(264), 5)
        Me.InputSpacerPanel.Name = "InputSpacerPanel"
        Me.InputSpacerPanel.Size = New System.Drawing.Size(5, ConstantTable2.ConstantHashValue(154))
        Me.InputSpacerPanel.TabIndex = 6
        '
        'InputBottomBorderPanel
        '
        Me.InputBottomBorderPanel.Controls.Add(Me.InputBottomFillPanel)
        Me.InputBottomBorderPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.InputBottomBorderPanel.Location = New System.Drawing.Point(5, 5)
        Me.InputBottomBorderPanel.Name = "InputBottomBorderPanel"
        Me.InputBottomBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.InputBottomBorderPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(398), ConstantTable2.ConstantHashValue(154))
        Me.InputBottomBorderPanel.TabIndex = 4
        '
        'InputBottomFillPanel
        '
        Me.InputBottomFillPanel.BackColor = System.Drawing.Color.White
        Me.InputBottomFillPanel.Controls.Add(Me.ExpectedHeadingPanel)
        Me.InputBottomFillPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InputBottomFillPanel.Location = New System.Drawing.Point(1, 1)
        Me.InputBottomFillPanel.Name = "InputBottomFillPanel"
        Me.InputBottomFillPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.InputBottomFillPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(745), ConstantTable2.ConstantHashValue(997))
        Me.InputBottomFillPanel.TabIndex = 0
        '
        'ExpectedHeadingPanel
        '
        Me.ExpectedHeadingPanel.Controls.Add(Me.ExpectedPanel)
        Me.ExpectedHeadingPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ExpectedHeadingPanel.LabelText = "Essentials - Category - Chi-Square"
        Me.ExpectedHeadingPanel.Location = New System.Drawing.Point(10, 10)
        Me.ExpectedHeadingPanel.Name = "ExpectedHeadingPanel"
        Me.ExpectedHeadingPanel.Padding = New System.Windows.Forms.Padding(3, 10, 3, 0)
        Me.ExpectedHeadingPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(300), ConstantTable2.ConstantHashValue(3211))
        Me.ExpectedHeadingPanel.TabIndex = 1
        '
        'ExpectedPanel
        '
        Me.ExpectedPanel.Controls.Add(Me.ExpectedBorderPanel)
        Me.ExpectedPanel.Controls.Add(Me.SpinPanel)
        Me.ExpectedPanel.Controls.Add(Me.ExpectedFooterPanel)
        Me.ExpectedPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ExpectedPanel.Location = New System.Drawing.Point(4, ConstantTable2.ConstantHashValue(102))
        Me.ExpectedPanel.Name = "ExpectedPanel"
        Me.ExpectedPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(278), ConstantTable2.ConstantHashValue(3212))
        Me.ExpectedPanel.TabIndex = 2
        '
        'ExpectedBorderPanel
        '
        Me.ExpectedBorderPanel.Controls.Add(Me.ExpectedSpread)
        Me.ExpectedBorderPanel.Location = New System.Drawing.Point(0, ConstantTable2.ConstantHashValue(64))
        Me.ExpectedBorderPanel.Name = "ExpectedBorderPanel"
        Me.ExpectedBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.ExpectedBorderPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(278), ConstantTable2.ConstantHashValue(1539))
        Me.ExpectedBorderPanel.TabIndex = 1
        '
        'ExpectedSpread
        '
        Me.ExpectedSpread.AccessibleDescription = ""
        Me.ExpectedSpread.AllowUserZoom = False
        Me.ExpectedSpread.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ExpectedSpread.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ExpectedSpread.ColumnSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.ExpectedSpread.ContextMenuStrip = Me.ExpectedContextMenu
        Me.ExpectedSpread.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ExpectedSpread.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.ExpectedSpread.Location = New System.Drawing.Point(1, 1)
        Me.ExpectedSpread.Name = "ExpectedSpread"
        Me.ExpectedSpread.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExpectedSpread.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.ExpectedSpread.ScrollBarShowMax = False
        Me.ExpectedSpread.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.ExpectedSheet})
        Me.ExpectedSpread.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(292), ConstantTable2.ConstantHashValue(2049))
        Me.ExpectedSpread.TabIndex = 1
        Me.ExpectedSpread.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'ExpectedContextMenu
        '
        Me.ExpectedContextMenu.Font = New System.Drawing.Font("Arial Rounded MT Bold", ConstantTable2.ConstantSingleValue(23))
        Me.ExpectedContextMenu.ImageScalingSize = New System.Drawing.Size(ConstantTable2.ConstantHashValue(65), ConstantTable2.ConstantHashValue(65))
        Me.ExpectedContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExpectedMenuItem1, Me.ExpectedMenuItem2, Me.ExpectedMenuSeparator1, Me.ExpectedMenuItem3, Me.ExpectedMenuItem4, Me.ExpectedMenuItem5, Me.ExpectedMenuSeparator2, Me.ExpectedMenuItem6, Me.ExpectedMenuItem7})
        Me.ExpectedContextMenu.Name = "ExpectedContextMenu"
        Me.ExpectedContextMenu.ShowImageMargin = False
        Me.ExpectedContextMenu.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(2397), ConstantTable2.ConstantHashValue(218))
        '
        'ExpectedMenuItem1
        '
        Me.ExpectedMenuItem1.Name = "ExpectedMenuItem1"
        Me.ExpectedMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.ExpectedMenuItem1.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1880), ConstantTable2.ConstantHashValue(120))
        Me.ExpectedMenuItem1.Text = "&Cut"
        '
        'ExpectedMenuItem2
        '
        Me.ExpectedMenuItem2.Name = "ExpectedMenuItem2"
        Me.ExpectedMenuItem2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.ExpectedMenuItem2.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1880), ConstantTable2.ConstantHashValue(120))
        Me.ExpectedMenuItem2.Text = "Copy"
        '
        'ExpectedMenuSeparator1
        '
        Me.ExpectedMenuSeparator1.Name = "ExpectedMenuSeparator1"
        Me.ExpectedMenuSeparator1.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(633), 6)
        '
        'ExpectedMenuItem3
        '
        Me.ExpectedMenuItem3.Name = "ExpectedMenuItem3"
        Me.ExpectedMenuItem3.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.ExpectedMenuItem3.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1880), ConstantTable2.ConstantHashValue(120))
        Me.ExpectedMenuItem3.Text = "Paste"
        '
        'ExpectedMenuItem4
        '
        Me.ExpectedMenuItem4.Name = "ExpectedMenuItem4"
        Me.ExpectedMenuItem4.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Insert), System.Windows.Forms.Keys)
        Me.ExpectedMenuItem4.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1880), ConstantTable2.ConstantHashValue(120))
        Me.ExpectedMenuItem4.Text = "Insert Row"
        '
        'ExpectedMenuItem5
        '
        Me.ExpectedMenuItem5.Name = "ExpectedMenuItem5"
        Me.ExpectedMenuItem5.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Delete), System.Windows.Forms.Keys)
        Me.ExpectedMenuItem5.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1880), ConstantTable2.ConstantHashValue(120))
        Me.ExpectedMenuItem5.Text = "Delete Row"
        '
        'ExpectedMenuSeparator2
        '
        Me.ExpectedMenuSeparator2.Name = "ExpectedMenuSeparator2"
        Me.ExpectedMenuSeparator2.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(633), 6)
        '
        'ExpectedMenuItem6
        '
        Me.ExpectedMenuItem6.Name = "ExpectedMenuItem6"
        Me.ExpectedMenuItem6.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1880), ConstantTable2.ConstantHashValue(120))
        Me.ExpectedMenuItem6.Text = "Clear All Cells"
        '
        'ExpectedMenuItem7
        '
        Me.ExpectedMenuItem7.Name = "ExpectedMenuItem7"
        Me.ExpectedMenuItem7.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1880), ConstantTable2.ConstantHashValue(120))
        Me.ExpectedMenuItem7.Text = "Select All"
        '
        'ExpectedSheet
        '
        Me.ExpectedSheet.Reset()
        Me.ExpectedSheet.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.ExpectedSheet.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.ExpectedSheet.ColumnCount = 2
        Me.ExpectedSheet.RowCount = 541
        Me.ExpectedSheet.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.ExpectedSheet.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.ExpectedSheet.ColumnFooter.DefaultStyle.Locked = False
        Me.ExpectedSheet.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.ExpectedSheet.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.ExpectedSheet.ColumnFooterSheetCornerStyle.Locked = False
        Me.ExpectedSheet.ColumnHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Numbers
        Me.ExpectedSheet.ColumnHeader.Cells.Get(0, 0).Value = "Observed"
        Me.ExpectedSheet.ColumnHeader.Cells.Get(0, 1).Value = "Expected"
        Me.ExpectedSheet.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.ExpectedSheet.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.ExpectedSheet.ColumnHeader.DefaultStyle.Locked = False
        Me.ExpectedSheet.Columns.Get(0).Label = "Observed"
        Me.ExpectedSheet.Columns.Get(0).Width = 90.0!
        Me.ExpectedSheet.Columns.Get(1).Label = "Expected"
        Me.ExpectedSheet.Columns.Get(1).Width = 91.0!
        Me.ExpectedSheet.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.ExpectedSheet.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.ExpectedSheet.DefaultStyle.Locked = False
        Me.ExpectedSheet.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.ExpectedSheet.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.ExpectedSheet.FilterBar.DefaultStyle.Locked = False
        Me.ExpectedSheet.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.ExpectedSheet.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.ExpectedSheet.FilterBarHeaderStyle.Locked = False
        Me.ExpectedSheet.GrayAreaBackColor = System.Drawing.Color.Gray
        Me.ExpectedSheet.RowHeader.Columns.Default.Resizable = False
        Me.ExpectedSheet.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.ExpectedSheet.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.ExpectedSheet.RowHeader.DefaultStyle.Locked = False
        Me.ExpectedSheet.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.ExpectedSheet.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.ExpectedSheet.SheetCornerStyle.Locked = False
        Me.ExpectedSheet.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.ExpectedSheet.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'SpinPanel
        '
        Me.SpinPanel.Controls.Add(Me.SampleSpinBox)
        Me.SpinPanel.Controls.Add(Me.RecalculateButton)
        Me.SpinPanel.Controls.Add(Me.SpinLabel)
        Me.SpinPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SpinPanel.Location = New System.Drawing.Point(0, ConstantTable2.ConstantHashValue(2357))
        Me.SpinPanel.Name = "SpinPanel"
        Me.SpinPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(278), ConstantTable2.ConstantHashValue(1358))
        Me.SpinPanel.TabIndex = 2
        '
        'SampleSpinBox
        '
        Me.SampleSpinBox.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(364), ConstantTable2.ConstantHashValue(114))
        Me.SampleSpinBox.Maximum = New Decimal(New Integer() {541, 0, 0, 0})
        Me.SampleSpinBox.Name = "SampleSpinBox"
        Me.SampleSpinBox.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(5), ConstantTable2.ConstantHashValue(87))
        Me.SampleSpinBox.TabIndex = 3
        Me.SampleSpinBox.Tag = "devGetMostRecentDataSRB;devGetMostRecentDataSRB;;devGetMostRecentDataSRB;devGetMo" &
    "stRecentDataSRB;"
        '
        'RecalculateButton
        '
        Me.RecalculateButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RecalculateButton.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(729), 2)
        Me.RecalculateButton.Name = "RecalculateButton"
        Me.RecalculateButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(30))
        Me.RecalculateButton.TabIndex = 1
        Me.RecalculateButton.Tag = "devGetMostRecentDataSRB;devGetMostRecentDataSRB;;devGetMostRecentDataSRB;devGetMo" &
    "stRecentDataSRB;"
        Me.RecalculateButton.Text = "&Enter Data"
        Me.RecalculateButton.UseVisualStyleBackColor = True
        '
        'SpinLabel
        '
        Me.SpinLabel.AutoSize = True
        Me.SpinLabel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(26), ConstantTable2.ConstantHashValue(32))
        Me.SpinLabel.Name = "SpinLabel"
        Me.SpinLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(843), ConstantTable2.ConstantHashValue(26))
        Me.SpinLabel.TabIndex = 2
        Me.SpinLabel.Text = "------------------   Data Tab   -----------------             -----------------    Pro" &
    "cedure Tab    ----------------"
        Me.SpinLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ExpectedFooterPanel
        '
        Me.ExpectedFooterPanel.Controls.Add(Me.ExpectedFooterLabel)
        Me.ExpectedFooterPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.ExpectedFooterPanel.Location = New System.Drawing.Point(0, 0)
        Me.ExpectedFooterPanel.Name = "ExpectedFooterPanel"
        Me.ExpectedFooterPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(278), ConstantTable2.ConstantHashValue(64))
        Me.ExpectedFooterPanel.TabIndex = 4
        '
        'ExpectedFooterLabel
        '
        Me.ExpectedFooterLabel.AutoSize = True
        Me.ExpectedFooterLabel.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(161), 0)
        Me.ExpectedFooterLabel.Name = "ExpectedFooterLabel"
        Me.ExpectedFooterLabel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(292), ConstantTable2.ConstantHashValue(26))
        Me.ExpectedFooterLabel.TabIndex = 0
        Me.ExpectedFooterLabel.Text = "-----------------             -----------------    Output Tab    ----------------"
        '
        'NotesBorderPanel
        '
        Me.NotesBorderPanel.Controls.Add(Me.NotesFillPanel)
        Me.NotesBorderPanel.Location = New System.Drawing.Point(0, 0)
        Me.NotesBorderPanel.Name = "NotesBorderPanel"
        Me.NotesBorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.NotesBorderPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(3173), ConstantTable2.ConstantHashValue(3447))
        Me.NotesBorderPanel.TabIndex = 3
        '
        'NotesFillPanel
        '
        Me.NotesFillPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.NotesFillPanel.Controls.Add(Me.RichTextBox_Notes)
        Me.NotesFillPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NotesFillPanel.Location = New System.Drawing.Point(1, 1)
        Me.NotesFillPanel.Name = "NotesFillPanel"
        Me.NotesFillPanel.Padding = New System.Windows.Forms.Padding(5)
        Me.NotesFillPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(2038), ConstantTable2.ConstantHashValue(3445))
        Me.NotesFillPanel.TabIndex = 4
        '
        'RichTextBox_Notes
        '
        Me.RichTextBox_Notes.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.RichTextBox_Notes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox_Notes.DetectUrls = False
        Me.RichTextBox_Notes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBox_Notes.Location = New System.Drawing.Point(5, 5)
        Me.RichTextBox_Notes.Name = "RichTextBox_Notes"
        Me.RichTextBox_Notes.ReadOnly = True
        Me.RichTextBox_Notes.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.RichTextBox_Notes.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(1370), ConstantTable2.ConstantHashValue(2669))
        Me.RichTextBox_Notes.TabIndex = 0
        Me.RichTextBox_Notes.TabStop = False
        Me.RichTextBox_Notes.Text = ""
        '
        'ButtonPanel
        '
        Me.ButtonPanel.Controls.Add(Me.InfoButton)
        Me.ButtonPanel.Controls.Add(Me.CloseButton)
        Me.ButtonPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ButtonPanel.Location = New System.Drawing.Point(5, ConstantTable2.ConstantHashValue(3301))
        Me.ButtonPanel.Name = "ButtonPanel"
        Me.ButtonPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(133), ConstantTable2.ConstantHashValue(108))
        Me.ButtonPanel.TabIndex = 1
        '
        'InfoButton
        '
        Me.InfoButton.BackColor = System.Drawing.Color.Transparent
        Me.InfoButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.InfoButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.InfoButton.FlatAppearance.BorderSize = 0
        Me.InfoButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.InfoButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.InfoButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.InfoButton.Image = My.Resources.Picture077
        Me.InfoButton.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.InfoButton.Location = New System.Drawing.Point(0, 5)
        Me.InfoButton.Name = "InfoButton"
        Me.InfoButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(115), ConstantTable2.ConstantHashValue(19))
        Me.InfoButton.TabIndex = 0
        Me.InfoButton.Tag = ""
        Me.InfoButton.Text = "Zoom Out"
        Me.InfoButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.HintToolTip.SetToolTip(Me.InfoButton, "Zoom Out" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.InfoButton.UseVisualStyleBackColor = True
        '
        'CloseButton
        '
        Me.CloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CloseButton.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(988), 5)
        Me.CloseButton.Margin = New System.Windows.Forms.Padding(5)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(19))
        Me.CloseButton.TabIndex = 2
        Me.CloseButton.Tag = "devGetMostRecentDataSRB;devGetMostRecentDataSRB;;devGetMostRecentDataSRB;devGetMo" &
    "stRecentDataSRB;"
        Me.CloseButton.Text = "&Send to Help"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'ButtonBarPanel
        '
        Me.ButtonBarPanel.Controls.Add(Me.HelpButton)
        Me.ButtonBarPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonBarPanel.Location = New System.Drawing.Point(5, 0)
        Me.ButtonBarPanel.Name = "ButtonBarPanel"
        Me.ButtonBarPanel.Padding = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.ButtonBarPanel.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(133), ConstantTable2.ConstantHashValue(30))
        Me.ButtonBarPanel.TabIndex = ConstantTable2.ConstantHashValue(998)
        '
        'HelpButton
        '
        Me.HelpButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpButton.BackColor = System.Drawing.Color.Transparent
        Me.HelpButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HelpButton.FlatAppearance.BorderSize = 0
        Me.HelpButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.HelpButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.HelpButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.HelpButton.Image = My.Resources.ResourceImage054
        Me.HelpButton.Location = New System.Drawing.Point(ConstantTable2.ConstantHashValue(543), 1)
        Me.HelpButton.Name = "HelpButton"
        Me.HelpButton.Size = New System.Drawing.Size(ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(66))
        Me.HelpButton.TabIndex = 2
        Me.HintToolTip.SetToolTip(Me.HelpButton, "Zoom Out" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.HelpButton.UseVisualStyleBackColor = True
        '
        'ChiSquareFrm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.CloseButton
        Me.ClientSize = New System.Drawing.Size(ConstantTable2.ConstantHashValue(75), ConstantTable2.ConstantHashValue(3182))
        Me.Controls.Add(Me.FormBackPanel)
        MyBase.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ChiSquareFrm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "        Chi-Square"
        Me.FormBackPanel.ResumeLayout(False)
        Me.MainSplitter.Panel1.ResumeLayout(False)
        Me.MainSplitter.Panel2.ResumeLayout(False)
        CType(Me.MainSplitter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplitter.ResumeLayout(False)
        Me.LeftBorderPanel.ResumeLayout(False)
        Me.LeftFillPanel.ResumeLayout(False)
        Me.TabHostPanel.ResumeLayout(False)
        Me.ResultTabs.ResumeLayout(False)
        Me.SpreadTab.ResumeLayout(False)
        Me.SpreadTopBorderPanel.ResumeLayout(False)
        Me.SpreadTopFillPanel.ResumeLayout(False)
        Me.SpreadHeadingPanel.ResumeLayout(False)
        Me.SpreadHeadingPanel.PerformLayout()
        Me.SpreadBorderPanel.ResumeLayout(False)
        CType(Me.ObservedSpread, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ObservedContextMenu.ResumeLayout(False)
        CType(Me.ObservedSheet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SpreadButtonPanel.ResumeLayout(False)
        Me.SpreadFooterPanel.ResumeLayout(False)
        Me.SpreadFooterPanel.PerformLayout()
        Me.SpreadSectionBorderPanel.ResumeLayout(False)
        Me.SpreadSectionFillPanel.ResumeLayout(False)
        Me.InputHeadingPanel.ResumeLayout(False)
        Me.InputHeadingPanel.PerformLayout()
        Me.InputTab.ResumeLayout(False)
        Me.InputBorderPanel.ResumeLayout(False)
        Me.InputFillPanel.ResumeLayout(False)
        Me.InputSectionHeadingPanel.ResumeLayout(False)
        Me.InputSectionHeadingPanel.PerformLayout()
        Me.InputBottomBorderPanel.ResumeLayout(False)
        Me.InputBottomFillPanel.ResumeLayout(False)
        Me.ExpectedHeadingPanel.ResumeLayout(False)
        Me.ExpectedHeadingPanel.PerformLayout()
        Me.ExpectedPanel.ResumeLayout(False)
        Me.ExpectedBorderPanel.ResumeLayout(False)
        CType(Me.ExpectedSpread, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ExpectedContextMenu.ResumeLayout(False)
        CType(Me.ExpectedSheet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SpinPanel.ResumeLayout(False)
        Me.SpinPanel.PerformLayout()
        CType(Me.SampleSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ExpectedFooterPanel.ResumeLayout(False)
        Me.ExpectedFooterPanel.PerformLayout()
        Me.NotesBorderPanel.ResumeLayout(False)
        Me.NotesFillPanel.ResumeLayout(False)
        Me.ButtonPanel.ResumeLayout(False)
        Me.ButtonBarPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents MainSplitter As System.Windows.Forms.SplitContainer
    Friend WithEvents LeftBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents LeftFillPanel As GALVITRO2.PanelNC
    Friend WithEvents TabHostPanel As GALVITRO2.PanelNC
    Friend WithEvents ResultTabs As GALVITRO2.TabControlNC
    Friend WithEvents SpreadTab As System.Windows.Forms.TabPage
    Friend WithEvents SpreadTopBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents SpreadTopFillPanel As GALVITRO2.PanelNC
    Friend WithEvents SpreadHeadingPanel As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents SpreadBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents ObservedSpread As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ObservedContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ObservedMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ObservedMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ObservedMenuSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ObservedMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ObservedMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ObservedMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ObservedMenuSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ObservedMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ObservedMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ObservedSheet As FarPoint.Win.Spread.SheetView
    Friend WithEvents SpreadButtonPanel As GALVITRO2.PanelNC
    Friend WithEvents RefreshButton As GALVITRO2.ButtonNC
    Friend WithEvents SpreadFooterPanel As GALVITRO2.PanelNC
    Friend WithEvents SpreadFooterLabel As GALVITRO2.LabelNC
    Friend WithEvents SpreadSpacerPanel As GALVITRO2.PanelNC
    Friend WithEvents SpreadSectionBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents SpreadSectionFillPanel As GALVITRO2.PanelNC
    Friend WithEvents InputHeadingPanel As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents RowCountBox As GALVITRO2.TextBoxNC
    Friend WithEvents ResetButton As GALVITRO2.ButtonNC
    Friend WithEvents RowCountLabel As GALVITRO2.LabelNC
    Friend WithEvents ColumnCountLabel As GALVITRO2.LabelNC
    Friend WithEvents TotalLabel As GALVITRO2.LabelNC
    Friend WithEvents TotalBox As GALVITRO2.TextBoxNC
    Friend WithEvents ChiSquareBox As GALVITRO2.TextBoxNC
    Friend WithEvents ColumnCountBox As GALVITRO2.TextBoxNC
    Friend WithEvents ChiSquareLabel As GALVITRO2.LabelNC
    Friend WithEvents PValueBox As GALVITRO2.TextBoxNC
    Friend WithEvents PValueLabel As GALVITRO2.LabelNC
    Friend WithEvents EffectSizeBox As GALVITRO2.TextBoxNC
    Friend WithEvents EffectSizeLabel As GALVITRO2.LabelNC
    Friend WithEvents DegreesBox As GALVITRO2.TextBoxNC
    Friend WithEvents DegreesLabel As GALVITRO2.LabelNC
    Friend WithEvents InputTab As System.Windows.Forms.TabPage
    Friend WithEvents InputBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents InputFillPanel As GALVITRO2.PanelNC
    Friend WithEvents InputSectionHeadingPanel As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents ClearButton As GALVITRO2.ButtonNC
    Friend WithEvents SampleCountBox As GALVITRO2.TextBoxNC
    Friend WithEvents GrandTotalLabel As GALVITRO2.LabelNC
    Friend WithEvents SampleCountLabel As GALVITRO2.LabelNC
    Friend WithEvents ExpectedChiSquareLabel As GALVITRO2.LabelNC
    Friend WithEvents GrandTotalBox As GALVITRO2.TextBoxNC
    Friend WithEvents ExpectedChiSquareBox As GALVITRO2.TextBoxNC
    Friend WithEvents ExpectedPValueBox As GALVITRO2.TextBoxNC
    Friend WithEvents ExpectedEffectSizeLabel As GALVITRO2.LabelNC
    Friend WithEvents ExpectedEffectSizeBox As GALVITRO2.TextBoxNC
    Friend WithEvents ExpectedPValueLabel As GALVITRO2.LabelNC
    Friend WithEvents SampleTotalBox As GALVITRO2.TextBoxNC
    Friend WithEvents SampleTotalLabel As GALVITRO2.LabelNC
    Friend WithEvents InputSpacerPanel As GALVITRO2.PanelNC
    Friend WithEvents InputBottomBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents InputBottomFillPanel As GALVITRO2.PanelNC
    Friend WithEvents ExpectedHeadingPanel As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents ExpectedPanel As GALVITRO2.PanelNC
    Friend WithEvents ExpectedBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents ExpectedSpread As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ExpectedContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ExpectedMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpectedMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpectedMenuSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExpectedMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpectedMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpectedMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpectedMenuSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExpectedMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpectedMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpectedSheet As FarPoint.Win.Spread.SheetView
    Friend WithEvents SpinPanel As GALVITRO2.PanelNC
    Friend WithEvents SampleSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents RecalculateButton As GALVITRO2.ButtonNC
    Friend WithEvents SpinLabel As GALVITRO2.LabelNC
    Friend WithEvents ExpectedFooterPanel As GALVITRO2.PanelNC
    Friend WithEvents ExpectedFooterLabel As GALVITRO2.LabelNC
    Friend WithEvents NotesBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents NotesFillPanel As GALVITRO2.PanelNC
    Friend WithEvents RichTextBox_Notes As System.Windows.Forms.RichTextBox
    Friend WithEvents ButtonPanel As GALVITRO2.PanelNC
    Friend WithEvents InfoButton As GALVITRO2.ButtonOrange
    Friend WithEvents CloseButton As GALVITRO2.ButtonNC
    Friend WithEvents ButtonBarPanel As GALVITRO2.PanelNC
    Friend Shadows WithEvents HelpButton As GALVITRO2.ButtonOrange
    Friend WithEvents HintToolTip As GALVITRO2.ToolTipNC
End Class
