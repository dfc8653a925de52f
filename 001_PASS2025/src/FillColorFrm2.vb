' Builds the complete control tree of the FillColorFrm2 dialog in one pass. Every control, menu,
' tooltip and the timer is created first, then configured, then nested into panels, and finally
' the outer panel is attached to the form. Most positions, sizes, tab indexes, names, captions and
' hints come from NumericConstants.GetValue and StringTable.GetString calls, so the dialog's
' geometry and wording are only fixed when those calls run. All configuration sits between
' BeginInit/SuspendLayout calls at the start and the matching EndInit/ResumeLayout calls at the
' end, so no control validates or lays out while half-configured. Nested Dock settings then decide
' the final arrangement of the panels.
Partial Class FillColorFrm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The debugger steps over this method. It only creates objects, sets properties and links
    ''' parents to children. No event handler is subscribed anywhere in it, so nothing here reacts
    ''' to user input.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeControls()
        ' The container owns the non-visual components that are created with it: five context
        ' menus, the hint tooltip and the refresh timer. Disposing the container disposes all of
        ' them together. Any new menu, tooltip or timer that must live and die with the form
        ' should also be constructed with Me._components.
        Me._components = New System.ComponentModel.Container()
        ' Reads embedded resources keyed to the FillColorFrm2 type. In this method it is used only
        ' to fetch the images of FillDropDownButton and TopDropDownButton, each by a key that
        ' StringTable.GetString returns.
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FillColorFrm2))
        ' Every field is instantiated before any property is set. Later statements cross-reference
        ' these objects through ContextMenuStrip links, Shapes.AddRange and Controls.Add. If a
        ' property block were moved above the New of a control it refers to, that statement would
        ' pass Nothing instead of the control.
        Me.ColorPreview = New GALVITRO2.PictureBoxNC()
        Me.PreviewPanel = New GALVITRO2.PanelNC()
        ' PowerPacks shapes draw only inside a ShapeContainer. TrackLine, TrackBackLine and
        ' StopShape therefore appear only because this container is added to PreviewPanel further
        ' down.
        Me.ShapeContainer = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.TrackLine = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.TrackBackLine = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.StopShape = New Microsoft.VisualBasic.PowerPacks.OvalShape()
        ' Passing the container registers the strip for disposal with the form. It is one of five
        ' context menus built the same way; the other four belong to the Height, Width, Opacity
        ' and Angle spin boxes.
        Me.ColorContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.FirstMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SecondMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ThirdMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FourthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FifthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SixthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OkButton = New GALVITRO2.ButtonNC()
        Me.CancelButton = New GALVITRO2.ButtonNC()
        Me.HeightSpinBox = New GALVITRO2.SpinBoxNC()
        ' HeightContextMenu gets eleven items. The Width, Opacity and Angle menus below get
        ' sixteen, thirteen and thirteen. Each menu is later assigned to its spin box's
        ' ContextMenuStrip, so a right-click on that box opens it.
        Me.HeightContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.HeightMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HeightMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HeightMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HeightMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HeightMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HeightMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HeightMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HeightMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HeightMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HeightMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HeightMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColorComboBox = New GALVITRO2.ComboBoxNC()
        Me.StyleComboBox = New GALVITRO2.ComboBoxNC()
        Me.WidthSpinBox = New GALVITRO2.SpinBoxNC()
        Me.WidthContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.WidthMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WidthMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WidthMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WidthMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WidthMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WidthMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WidthMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WidthMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WidthMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WidthMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WidthMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WidthMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WidthMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WidthMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WidthMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WidthMenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WidthLabel = New GALVITRO2.LabelNC()
        Me.PickButton = New GALVITRO2.ButtonNC()
        Me.ResetButton = New GALVITRO2.ButtonNC()
        Me.PatternPreview = New GALVITRO2.PictureBoxNC()
        ' A single ToolTip serves the whole dialog. SetToolTip stores a separate text for each
        ' control against this one component, so adding a hint to a new control needs only another
        ' SetToolTip call, not another ToolTip.
        Me.HintToolTip = New System.Windows.Forms.ToolTip(Me._components)
        Me.GradientRadioButton = New GALVITRO2.RadioButtonNC()
        Me.SolidRadioButton = New GALVITRO2.RadioButtonNC()
        Me.HatchRadioButton = New GALVITRO2.RadioButtonNC()
        Me.SwatchPicture = New GALVITRO2.PictureBoxNC()
        Me.ModeComboBox = New GALVITRO2.ComboBoxNC()
        Me.OpacitySpinBox = New GALVITRO2.SpinBoxNC()
        Me.OpacityContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.OpacityMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpacityMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpacityMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpacityMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpacityMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpacityMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpacityMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpacityMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpacityMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpacityMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpacityMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpacityMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpacityMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AngleSpinBox = New GALVITRO2.SpinBoxNC()
        Me.AngleContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.AngleMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AngleMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AngleMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AngleMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AngleMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AngleMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AngleMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AngleMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AngleMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AngleMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AngleMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AngleMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AngleMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        ' These four popup buttons (two SplitButton, two DropDownButton) come from the GALVITRO2
        ' library. They are configured almost identically further down.
        Me.ColorSplitButton = New GALVITRO2.SplitButton()
        Me.FillDropDownButton = New GALVITRO2.DropDownButton()
        Me.TopDropDownButton = New GALVITRO2.DropDownButton()
        Me.InnerHiddenButton = New GALVITRO2.ButtonNC()
        Me.FooterHiddenButton = New GALVITRO2.ButtonNC()
        Me.SideSwatch2Picture = New GALVITRO2.PictureBoxNC()
        Me.SideSwatch1Picture = New GALVITRO2.PictureBoxNC()
        Me.SystemButton = New GALVITRO2.ButtonNC()
        Me.GradientSplitButton = New GALVITRO2.SplitButton()
        Me.ImageButton1 = New GALVITRO2.ButtonNC()
        Me.ImageButton2 = New GALVITRO2.ButtonNC()
        Me.ImageButton3 = New GALVITRO2.ButtonNC()
        Me.ImageButton4 = New GALVITRO2.ButtonNC()
        Me.HeightLabel = New GALVITRO2.LabelNC()
        Me.StyleLabel = New GALVITRO2.LabelNC()
        Me.CaptionLabel = New GALVITRO2.LabelNC()
        Me.SwatchLabel = New GALVITRO2.LabelNC()
        Me.SwatchPanel = New GALVITRO2.PanelNC()
        Me.OpacityLabel = New GALVITRO2.LabelNC()
        Me.SideTitleLabel = New GALVITRO2.LabelNC()
        Me.SideInfoLabel = New GALVITRO2.LabelNC()
        ' The timer is registered with the container, so it is stopped and disposed together with
        ' the form.
        Me.RefreshTimer = New System.Windows.Forms.Timer(Me._components)
        ' The layout containers nest as follows. FormBackPanel holds BorderPanel, SidePanel and
        ' FooterPanel. BorderPanel holds ContentPanel. ContentPanel holds TopPanel, FillTypePanel,
        ' GradientPanel and MainHeadingPanel. MainHeadingPanel holds ColorsPanel and OptionsPanel,
        ' and OptionsPanel holds SwatchPanel.
        Me.BorderPanel = New GALVITRO2.PanelBlueBorder()
        Me.ContentPanel = New GALVITRO2.PanelNC()
        Me.MainHeadingPanel = New GALVITRO2.PanelHeadingUnderlineTop()
        Me.OptionsPanel = New GALVITRO2.PanelNC()
        Me.OptionsLabel = New GALVITRO2.LabelNC()
        Me.OptionsHeading = New GALVITRO2.HeadingUnderline()
        Me.ColorsPanel = New GALVITRO2.PanelNC()
        Me.ColorsHintLabel = New GALVITRO2.LabelNC()
        Me.Label2 = New GALVITRO2.LabelNC()
        Me.GradientPanel = New GALVITRO2.PanelNC()
        Me.GradientLabel = New GALVITRO2.LabelNC()
        Me.FillTypePanel = New GALVITRO2.PanelNC()
        Me.FillTypeLabel = New GALVITRO2.LabelNC()
        Me.TopPanel = New GALVITRO2.PanelNC()
        Me.TopLabel = New GALVITRO2.LabelNC()
        Me.FormBackPanel = New GALVITRO2.PanelFormBack()
        Me.SidePanel = New GALVITRO2.PanelNC()
        Me.FooterPanel = New GALVITRO2.PanelNC()
        ' The picture boxes and spin boxes are cast to ISupportInitialize so that each can defer
        ' work depending on several properties until its EndInit. Each BeginInit here is paired
        ' with one EndInit at the end of the method, in the same order. A control left without its
        ' EndInit would stay in initialization state.
        CType(Me.ColorPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        ' SuspendLayout on each panel and menu stops a layout pass from running after every child
        ' add or Dock change. Each suspended object is resumed at the end, after all its children
        ' are in place.
        Me.PreviewPanel.SuspendLayout()
        Me.ColorContextMenu.SuspendLayout()
        CType(Me.HeightSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HeightContextMenu.SuspendLayout()
        CType(Me.WidthSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WidthContextMenu.SuspendLayout()
        CType(Me.PatternPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SwatchPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OpacitySpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OpacityContextMenu.SuspendLayout()
        CType(Me.AngleSpinBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AngleContextMenu.SuspendLayout()
        CType(Me.SideSwatch2Picture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SideSwatch1Picture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SwatchPanel.SuspendLayout()
        Me.BorderPanel.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        Me.MainHeadingPanel.SuspendLayout()
        Me.OptionsPanel.SuspendLayout()
        Me.ColorsPanel.SuspendLayout()
        Me.GradientPanel.SuspendLayout()
        Me.FillTypePanel.SuspendLayout()
        Me.TopPanel.SuspendLayout()
        Me.FormBackPanel.SuspendLayout()
        Me.SidePanel.SuspendLayout()
        Me.FooterPanel.SuspendLayout()
        ' The form is suspended last and resumed last, so its own layout runs once, with every
        ' child already configured and nested.
        Me.SuspendLayout()
        '
        'ColorPreview
        '
        Me.ColorPreview.BackColor = System.Drawing.Color.White
        Me.ColorPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ColorPreview.Cursor = System.Windows.Forms.Cursors.Hand
        ' Positions and sizes use NumericConstants.GetValue rather than literals. The argument is
        ' only an index, so the real pixel values are whatever that call returns at run time.
        ' Editing a layout means changing the index or the value behind it, not the number shown
        ' here.
        Me.ColorPreview.Location = New System.Drawing.Point(NumericConstants.GetValue(66), NumericConstants.GetValue(279))
        ' Names come from StringTable.GetString. Controls.Find and any other name-based lookup
        ' therefore see that run-time text, not the field name ColorPreview.
        Me.ColorPreview.Name = StringTable.GetString(1385918)
        Me.ColorPreview.Size = New System.Drawing.Size(NumericConstants.GetValue(136), NumericConstants.GetValue(107))
        Me.ColorPreview.TabIndex = NumericConstants.GetValue(102)
        ' TabStop False keeps this picture out of keyboard navigation. Its TabIndex then only
        ' orders it among its siblings in ColorsPanel and never receives Tab focus.
        Me.ColorPreview.TabStop = False
        ' Hints can be registered here, before HintToolTip's delay properties are set further
        ' down, because the ToolTip object already exists and the delays apply to all controls
        ' whenever they are set.
        Me.HintToolTip.SetToolTip(Me.ColorPreview, StringTable.GetString(1386091))
        '
        'PreviewPanel
        '
        Me.PreviewPanel.BackColor = System.Drawing.Color.Transparent
        ' PreviewPanel has a transparent background and contains only the ShapeContainer. The
        ' container's Size uses the same two lookup indexes as the panel's Size and sits at (0,0),
        ' so the shapes' drawing surface exactly covers the panel.
        Me.PreviewPanel.Controls.Add(Me.ShapeContainer)
        Me.PreviewPanel.Location = New System.Drawing.Point(20, NumericConstants.GetValue(768))
        Me.PreviewPanel.Name = StringTable.GetString(1349867)
        Me.PreviewPanel.Size = New System.Drawing.Size(NumericConstants.GetValue(745), NumericConstants.GetValue(112))
        Me.PreviewPanel.TabIndex = 1
        Me.HintToolTip.SetToolTip(Me.PreviewPanel, StringTable.GetString(1349860))
        '
        'ShapeContainer
        '
        Me.ShapeContainer.Location = New System.Drawing.Point(0, 0)
        ' Zero margin keeps the shape surface flush with PreviewPanel's edges, so shape
        ' coordinates equal panel coordinates.
        Me.ShapeContainer.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer.Name = StringTable.GetString(1349916)
        ' All three shapes are handed to the container in one AddRange call. A shape that is not
        ' in this array is never drawn, even if it is configured below.
        Me.ShapeContainer.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.TrackLine, Me.TrackBackLine, Me.StopShape})
        Me.ShapeContainer.Size = New System.Drawing.Size(NumericConstants.GetValue(745), NumericConstants.GetValue(112))
        Me.ShapeContainer.TabIndex = 4
        Me.ShapeContainer.TabStop = False
        '
        'TrackLine
        '
        Me.TrackLine.BorderColor = System.Drawing.Color.DarkGray
        ' With Enabled False the line ignores mouse and keyboard interaction and serves only as
        ' drawing.
        Me.TrackLine.Enabled = False
        Me.TrackLine.Name = StringTable.GetString(1349900)
        ' Equal Y1 and Y2 values of 7 make TrackLine horizontal, running from x 8 to the x
        ' returned for index 136. That is the same index ColorPreview uses for its width.
        Me.TrackLine.X1 = 8
        Me.TrackLine.X2 = NumericConstants.GetValue(136)
        Me.TrackLine.Y1 = 7
        Me.TrackLine.Y2 = 7
        '
        'TrackBackLine
        '
        Me.TrackBackLine.BorderColor = System.Drawing.Color.WhiteSmoke
        ' TrackBackLine spans the same x range as TrackLine but sits at y 9, two pixels lower, and
        ' is three pixels thick. The two lines are drawn as a pair, a thin dark line over a wider
        ' light band.
        Me.TrackBackLine.BorderWidth = 3
        Me.TrackBackLine.Enabled = False
        Me.TrackBackLine.Name = StringTable.GetString(1350009)
        Me.TrackBackLine.X1 = 8
        Me.TrackBackLine.X2 = NumericConstants.GetValue(136)
        Me.TrackBackLine.Y1 = 9
        Me.TrackBackLine.Y2 = 9
        '
        'StopShape
        '
        Me.StopShape.BorderColor = System.Drawing.Color.Black
        Me.StopShape.FillColor = System.Drawing.Color.WhiteSmoke
        Me.StopShape.FillGradientColor = System.Drawing.Color.White
        Me.StopShape.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.StopShape.Location = New System.Drawing.Point(20, 19)
        Me.StopShape.Name = StringTable.GetString(1350004)
        Me.StopShape.Size = New System.Drawing.Size(8, 8)
        '
        'ColorContextMenu
        '
        Me.ColorContextMenu.ImageScalingSize = New System.Drawing.Size(20, 20)
        ' The seven entries appear in this array's order. MenuSeparator is third, so it divides
        ' the first two captions from the last four.
        Me.ColorContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FirstMenuItem, Me.SecondMenuItem, Me.MenuSeparator, Me.ThirdMenuItem, Me.FourthMenuItem, Me.FifthMenuItem, Me.SixthMenuItem})
        Me.ColorContextMenu.Name = StringTable.GetString(1323099)
        Me.ColorContextMenu.ShowImageMargin = False
        ' The Size set here is only an initial value. A ContextMenuStrip resizes itself to its
        ' items when opened, because AutoSize is on by default for drop-downs.
        Me.ColorContextMenu.Size = New System.Drawing.Size(NumericConstants.GetValue(245), NumericConstants.GetValue(59))
        '
        'FirstMenuItem
        '
        Me.FirstMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.FirstMenuItem.Name = StringTable.GetString(1349999)
        Me.FirstMenuItem.Size = New System.Drawing.Size(NumericConstants.GetValue(637), 24)
        Me.FirstMenuItem.Text = StringTable.GetString(1316282)
        '
        'SecondMenuItem
        '
        Me.SecondMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.SecondMenuItem.Name = StringTable.GetString(1316279)
        Me.SecondMenuItem.Size = New System.Drawing.Size(NumericConstants.GetValue(637), 24)
        Me.SecondMenuItem.Text = StringTable.GetString(1316232)
        '
        'MenuSeparator
        '
        Me.MenuSeparator.Name = StringTable.GetString(1316302)
        ' The separator's width uses a different lookup index from the items. The strip stretches
        ' separators across its own width when it lays out anyway.
        Me.MenuSeparator.Size = New System.Drawing.Size(NumericConstants.GetValue(678), 6)
        '
        'ThirdMenuItem
        '
        Me.ThirdMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ThirdMenuItem.Name = StringTable.GetString(1316392)
        Me.ThirdMenuItem.Size = New System.Drawing.Size(NumericConstants.GetValue(637), 24)
        Me.ThirdMenuItem.Text = StringTable.GetString(1316596)
        '
        'FourthMenuItem
        '
        Me.FourthMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.FourthMenuItem.Name = StringTable.GetString(1316571)
        Me.FourthMenuItem.Size = New System.Drawing.Size(NumericConstants.GetValue(637), 24)
        Me.FourthMenuItem.Text = StringTable.GetString(1316552)
        '
        'FifthMenuItem
        '
        Me.FifthMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.FifthMenuItem.Name = StringTable.GetString(1316664)
        Me.FifthMenuItem.Size = New System.Drawing.Size(NumericConstants.GetValue(637), 24)
        Me.FifthMenuItem.Text = StringTable.GetString(1316626)
        '
        'SixthMenuItem
        '
        Me.SixthMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.SixthMenuItem.Name = StringTable.GetString(1316682)
        Me.SixthMenuItem.Size = New System.Drawing.Size(NumericConstants.GetValue(637), 24)
        Me.SixthMenuItem.Text = StringTable.GetString(1316677)
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(NumericConstants.GetValue(50), NumericConstants.GetValue(1009))
        Me.OkButton.Margin = New System.Windows.Forms.Padding(5)
        Me.OkButton.Name = StringTable.GetString(1316838)
        Me.OkButton.Size = New System.Drawing.Size(NumericConstants.GetValue(199), NumericConstants.GetValue(66))
        ' Within ColorsPanel, CancelButton has TabIndex 3 and OkButton has TabIndex 4, so pressing
        ' Tab reaches Cancel before OK.
        Me.OkButton.TabIndex = 4
        Me.OkButton.Text = StringTable.GetString(1314879)
        Me.OkButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.HintToolTip.SetToolTip(Me.OkButton, StringTable.GetString(1314854))
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.AutoSize = True
        Me.CancelButton.Location = New System.Drawing.Point(NumericConstants.GetValue(220), NumericConstants.GetValue(1009))
        Me.CancelButton.Margin = New System.Windows.Forms.Padding(5)
        Me.CancelButton.Name = StringTable.GetString(1314930)
        Me.CancelButton.Size = New System.Drawing.Size(NumericConstants.GetValue(199), NumericConstants.GetValue(66))
        Me.CancelButton.TabIndex = 3
        Me.CancelButton.Text = StringTable.GetString(1314916)
        Me.HintToolTip.SetToolTip(Me.CancelButton, StringTable.GetString(1337040))
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'HeightSpinBox
        '
        Me.HeightSpinBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        ' Linking HeightContextMenu here means a right-click on the spin box opens the eleven-item
        ' menu. The menu item captions are looked up independently of the box's value.
        Me.HeightSpinBox.ContextMenuStrip = Me.HeightContextMenu
        Me.HeightSpinBox.Location = New System.Drawing.Point(NumericConstants.GetValue(249), NumericConstants.GetValue(265))
        Me.HeightSpinBox.Margin = New System.Windows.Forms.Padding(5)
        Me.HeightSpinBox.Name = StringTable.GetString(1370538)
        Me.HeightSpinBox.Size = New System.Drawing.Size(NumericConstants.GetValue(94), 24)
        Me.HeightSpinBox.TabIndex = 10
        Me.HintToolTip.SetToolTip(Me.HeightSpinBox, StringTable.GetString(1370611))
        ' The Decimal constructor takes four Integers: the low, middle and high 32-bit parts of a
        ' 96-bit integer, then a flags word holding scale and sign. Here middle, high and flags
        ' are zero, so Value is exactly the whole number the lookup returns. No Minimum or Maximum
        ' is set for this box, so the control type's defaults bound it.
        Me.HeightSpinBox.Value = New Decimal(New Integer() {NumericConstants.GetValue(32), 0, 0, 0})
        '
        'HeightContextMenu
        '
        Me.HeightContextMenu.ImageScalingSize = New System.Drawing.Size(20, 20)
        ' Each of the eleven captions reuses a StringTable id that also appears in StyleComboBox's
        ' item list, HeightMenuItem1 through HeightMenuItem11 in list order. Changing one of those
        ' strings changes both the menu caption and the combo entry.
        Me.HeightContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HeightMenuItem1, Me.HeightMenuItem2, Me.HeightMenuItem3, Me.HeightMenuItem4, Me.HeightMenuItem5, Me.HeightMenuItem6, Me.HeightMenuItem7, Me.HeightMenuItem8, Me.HeightMenuItem9, Me.HeightMenuItem10, Me.HeightMenuItem11})
        Me.HeightContextMenu.Name = StringTable.GetString(1323099)
        Me.HeightContextMenu.ShowImageMargin = False
        Me.HeightContextMenu.Size = New System.Drawing.Size(NumericConstants.GetValue(1326), NumericConstants.GetValue(3198))
        '
        'HeightMenuItem1
        '
        Me.HeightMenuItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.HeightMenuItem1.Name = StringTable.GetString(1370826)
        Me.HeightMenuItem1.Size = New System.Drawing.Size(NumericConstants.GetValue(249), 24)
        Me.HeightMenuItem1.Text = StringTable.GetString(1301321)
        '
        'HeightMenuItem2
        '
        Me.HeightMenuItem2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.HeightMenuItem2.Name = StringTable.GetString(1371122)
        Me.HeightMenuItem2.Size = New System.Drawing.Size(NumericConstants.GetValue(249), 24)
        Me.HeightMenuItem2.Text = StringTable.GetString(1301376)
        '
        'HeightMenuItem3
        '
        Me.HeightMenuItem3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.HeightMenuItem3.Name = StringTable.GetString(1369193)
        Me.HeightMenuItem3.Size = New System.Drawing.Size(NumericConstants.GetValue(249), 24)
        Me.HeightMenuItem3.Text = StringTable.GetString(1324375)
        '
        'HeightMenuItem4
        '
        Me.HeightMenuItem4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.HeightMenuItem4.Name = StringTable.GetString(1369252)
        Me.HeightMenuItem4.Size = New System.Drawing.Size(NumericConstants.GetValue(249), 24)
        Me.HeightMenuItem4.Text = StringTable.GetString(1324442)
        '
        'HeightMenuItem5
        '
        Me.HeightMenuItem5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.HeightMenuItem5.Name = StringTable.GetString(1369290)
        Me.HeightMenuItem5.Size = New System.Drawing.Size(NumericConstants.GetValue(249), 24)
        Me.HeightMenuItem5.Text = StringTable.GetString(1324591)
        '
        'HeightMenuItem6
        '
        Me.HeightMenuItem6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.HeightMenuItem6.Name = StringTable.GetString(1369945)
        Me.HeightMenuItem6.Size = New System.Drawing.Size(NumericConstants.GetValue(249), 24)
        Me.HeightMenuItem6.Text = StringTable.GetString(1324574)
        '
        'HeightMenuItem7
        '
        Me.HeightMenuItem7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.HeightMenuItem7.Name = StringTable.GetString(1370033)
        Me.HeightMenuItem7.Size = New System.Drawing.Size(NumericConstants.GetValue(249), 24)
        Me.HeightMenuItem7.Text = StringTable.GetString(1324564)
        '
        'HeightMenuItem8
        '
        Me.HeightMenuItem8.Name = StringTable.GetString(1300959)
        Me.HeightMenuItem8.Size = New System.Drawing.Size(NumericConstants.GetValue(249), 24)
        Me.HeightMenuItem8.Text = StringTable.GetString(1324558)
        '
        'HeightMenuItem9
        '
        Me.HeightMenuItem9.Name = StringTable.GetString(1325015)
        Me.HeightMenuItem9.Size = New System.Drawing.Size(NumericConstants.GetValue(249), 24)
        Me.HeightMenuItem9.Text = StringTable.GetString(1324548)
        '
        'HeightMenuItem10
        '
        Me.HeightMenuItem10.Name = StringTable.GetString(1324893)
        Me.HeightMenuItem10.Size = New System.Drawing.Size(NumericConstants.GetValue(249), 24)
        Me.HeightMenuItem10.Text = StringTable.GetString(1324716)
        '
        'HeightMenuItem11
        '
        Me.HeightMenuItem11.Name = StringTable.GetString(1324885)
        Me.HeightMenuItem11.Size = New System.Drawing.Size(NumericConstants.GetValue(249), 24)
        Me.HeightMenuItem11.Text = StringTable.GetString(1324686)
        '
        'ColorComboBox
        '
        Me.ColorComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ' DropDownList lets the user only pick existing entries; typing is not possible. No items
        ' are added here, so this list starts empty. With FormattingEnabled True, FormatString is
        ' applied to any item that implements IFormattable, and the same format id is used by
        ' ModeComboBox.
        Me.ColorComboBox.FormatString = StringTable.GetString(1323066)
        Me.ColorComboBox.FormattingEnabled = True
        Me.ColorComboBox.Location = New System.Drawing.Point(10, NumericConstants.GetValue(1146))
        Me.ColorComboBox.Margin = New System.Windows.Forms.Padding(5)
        ' MaxDropDownItems caps how many rows the open list shows before it scrolls. ColorComboBox
        ' and ModeComboBox both use twenty.
        Me.ColorComboBox.MaxDropDownItems = 20
        Me.ColorComboBox.Name = StringTable.GetString(1325022)
        Me.ColorComboBox.Size = New System.Drawing.Size(NumericConstants.GetValue(198), 24)
        Me.ColorComboBox.TabIndex = 2
        Me.HintToolTip.SetToolTip(Me.ColorComboBox, StringTable.GetString(1323038))
        '
        'StyleComboBox
        '
        Me.StyleComboBox.FormattingEnabled = True
        ' StyleComboBox receives twenty-four entries in this fixed order, so SelectedIndex values
        ' map to positions in this array. Unlike the other two combo boxes it leaves DropDownStyle
        ' unset, so its text portion follows the control's default style. It shares its Y lookup
        ' with ColorComboBox, placing both on one row.
        Me.StyleComboBox.Items.AddRange(New Object() {StringTable.GetString(1301116), StringTable.GetString(1301321), StringTable.GetString(1301323), StringTable.GetString(1301325), StringTable.GetString(1301376), StringTable.GetString(1299499), StringTable.GetString(1324375), StringTable.GetString(1324473), StringTable.GetString(1324442), StringTable.GetString(1324445), StringTable.GetString(1324591), StringTable.GetString(1324571), StringTable.GetString(1324574), StringTable.GetString(1324561), StringTable.GetString(1324564), StringTable.GetString(1324567), StringTable.GetString(1324558), StringTable.GetString(1324545), StringTable.GetString(1324548), StringTable.GetString(1324659), StringTable.GetString(1324716), StringTable.GetString(1324697), StringTable.GetString(1324689), StringTable.GetString(1324686)})
        Me.StyleComboBox.Location = New System.Drawing.Point(NumericConstants.GetValue(291), NumericConstants.GetValue(1146))
        Me.StyleComboBox.Margin = New System.Windows.Forms.Padding(5)
        Me.StyleComboBox.Name = StringTable.GetString(1324877)
        Me.StyleComboBox.Size = New System.Drawing.Size(NumericConstants.GetValue(90), 24)
        Me.StyleComboBox.TabIndex = 6
        Me.HintToolTip.SetToolTip(Me.StyleComboBox, StringTable.GetString(1324674))
        '
        'WidthSpinBox
        '
        Me.WidthSpinBox.ContextMenuStrip = Me.WidthContextMenu
        Me.WidthSpinBox.Location = New System.Drawing.Point(NumericConstants.GetValue(249), NumericConstants.GetValue(199))
        Me.WidthSpinBox.Margin = New System.Windows.Forms.Padding(5)
        ' Maximum is a plain whole number: only the low word is set and the flags word is zero.
        ' Minimum has a low word of 1, and its flags word comes from a lookup. That flags word
        ' carries the Decimal scale and sign, so Minimum is 1 divided by ten to that scale,
        ' negated if the sign bit is set. For example, {1,0,0,&H20000} would be 0.01.
        Me.WidthSpinBox.Maximum = New Decimal(New Integer() {NumericConstants.GetValue(122), 0, 0, 0})
        Me.WidthSpinBox.Minimum = New Decimal(New Integer() {1, 0, 0, NumericConstants.GetValue(3199)})
        Me.WidthSpinBox.Name = StringTable.GetString(1325007)
        Me.WidthSpinBox.Size = New System.Drawing.Size(NumericConstants.GetValue(114), 24)
        Me.WidthSpinBox.TabIndex = NumericConstants.GetValue(5)
        Me.HintToolTip.SetToolTip(Me.WidthSpinBox, StringTable.GetString(1324974))
        '
        'WidthContextMenu
        '
        Me.WidthContextMenu.ImageScalingSize = New System.Drawing.Size(20, 20)
        ' Sixteen items are added. The first five captions reuse StringTable ids from
        ' StyleComboBox's list, and several of those also label HeightContextMenu items. Items six
        ' to sixteen use ids of their own.
        Me.WidthContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WidthMenuItem1, Me.WidthMenuItem2, Me.WidthMenuItem3, Me.WidthMenuItem4, Me.WidthMenuItem5, Me.WidthMenuItem6, Me.WidthMenuItem7, Me.WidthMenuItem8, Me.WidthMenuItem9, Me.WidthMenuItem10, Me.WidthMenuItem11, Me.WidthMenuItem12, Me.WidthMenuItem13, Me.WidthMenuItem14, Me.WidthMenuItem15, Me.WidthMenuItem16})
        Me.WidthContextMenu.Name = StringTable.GetString(1323099)
        Me.WidthContextMenu.ShowImageMargin = False
        Me.WidthContextMenu.Size = New System.Drawing.Size(NumericConstants.GetValue(1326), NumericConstants.GetValue(3050))
        '
        'WidthMenuItem1
        '
        Me.WidthMenuItem1.Name = StringTable.GetString(1337025)
        Me.WidthMenuItem1.Size = New System.Drawing.Size(NumericConstants.GetValue(249), 24)
        Me.WidthMenuItem1.Text = StringTable.GetString(1301321)
        '
        'WidthMenuItem2
        '
        Me.WidthMenuItem2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.WidthMenuItem2.Name = StringTable.GetString(1337343)
        Me.WidthMenuItem2.Size = New System.Drawing.Size(NumericConstants.GetValue(249), 24)
        Me.WidthMenuItem2.Text = StringTable.GetString(1324442)
        '
        'WidthMenuItem3
        '
        Me.WidthMenuItem3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.WidthMenuItem3.Name = StringTable.GetString(1335403)
        Me.WidthMenuItem3.Size = New System.Drawing.Size(NumericConstants.GetValue(249), 24)
        Me.WidthMenuItem3.Text = StringTable.GetString(1324571)
        '
        'WidthMenuItem4
        '
        Me.WidthMenuItem4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.WidthMenuItem4.Name = StringTable.GetString(1335398)
        Me.WidthMenuItem4.Size = New System.Drawing.Size(NumericConstants.GetValue(249), 24)
        Me.WidthMenuItem4.Text = StringTable.GetString(1324564)
        '
        'WidthMenuItem5
        '
        Me.WidthMenuItem5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.WidthMenuItem5.Name = StringTable.GetString(1335378)
        Me.WidthMenuItem5.Size = New System.Drawing.Size(NumericConstants.GetValue(249), 24)
        Me.WidthMenuItem5.Text = StringTable.GetString(1324716)
        '
        'WidthMenuItem6
        '
        Me.WidthMenuItem6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.WidthMenuItem6.Name = StringTable.GetString(1335374)
        Me.WidthMenuItem6.Size = New System.Drawing.Size(NumericConstants.GetValue(249), 24)
        Me.WidthMenuItem6.Text = StringTable.GetString(1335484)
        '
        'WidthMenuItem7
        '
        Me.WidthMenuItem7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.WidthMenuItem7.Name = StringTable.GetString(1335533)
        Me.WidthMenuItem7.Size = New System.Drawing.Size(NumericConstants.GetValue(249), 24)
        Me.WidthMenuItem7.Text = StringTable.GetString(1335526)
        '
        'WidthMenuItem8
        '
        Me.WidthMenuItem8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.WidthMenuItem8.Name = StringTable.GetString(1335632)
        Me.WidthMenuItem8.Size = New System.Drawing.Size(NumericConstants.GetValue(249), 24)
        Me.WidthMenuItem8.Text = StringTable.GetString(1335737)
        '
        'WidthMenuItem9
        '
        Me.WidthMenuItem9.Name = StringTable.GetString(1335729)
        Me.WidthMenuItem9.Size = New System.Drawing.Size(NumericConstants.GetValue(249), 24)
        Me.WidthMenuItem9.Text = StringTable.GetString(1336055)
        '
        'WidthMenuItem10
        '
        Me.WidthMenuItem10.Name = StringTable.GetString(1336014)
        Me.WidthMenuItem10.Size = New System.Drawing.Size(NumericConstants.GetValue(249), 24)
        Me.WidthMenuItem10.Text = StringTable.GetString(1336007)
        '
        'WidthMenuItem11
        '
        Me.WidthMenuItem11.Name = StringTable.GetString(1343011)
        Me.WidthMenuItem11.Size = New System.Drawing.Size(NumericConstants.GetValue(249), 24)
        Me.WidthMenuItem11.Text = StringTable.GetString(1343144)
        '
        'WidthMenuItem12
        '
        Me.WidthMenuItem12.Name = StringTable.GetString(1331109)
        Me.WidthMenuItem12.Size = New System.Drawing.Size(NumericConstants.GetValue(249), 24)
        Me.WidthMenuItem12.Text = StringTable.GetString(1331091)
        '
        'WidthMenuItem13
        '
        Me.WidthMenuItem13.Name = StringTable.GetString(1331085)
        Me.WidthMenuItem13.Size = New System.Drawing.Size(NumericConstants.GetValue(249), 24)
        Me.WidthMenuItem13.Text = StringTable.GetString(1331078)
        '
        'WidthMenuItem14
        '
        Me.WidthMenuItem14.Name = StringTable.GetString(1329320)
        Me.WidthMenuItem14.Size = New System.Drawing.Size(NumericConstants.GetValue(249), 24)
        Me.WidthMenuItem14.Text = StringTable.GetString(1329305)
        '
        'WidthMenuItem15
        '
        Me.WidthMenuItem15.Name = StringTable.GetString(1329309)
        Me.WidthMenuItem15.Size = New System.Drawing.Size(NumericConstants.GetValue(249), 24)
        Me.WidthMenuItem15.Text = StringTable.GetString(1329375)
        '
        'WidthMenuItem16
        '
        Me.WidthMenuItem16.Name = StringTable.GetString(1329363)
        Me.WidthMenuItem16.Size = New System.Drawing.Size(NumericConstants.GetValue(249), 24)
        Me.WidthMenuItem16.Text = StringTable.GetString(1329469)
        '
        'WidthLabel
        '
        Me.WidthLabel.AutoSize = True
        Me.WidthLabel.Location = New System.Drawing.Point(7, NumericConstants.GetValue(249))
        Me.WidthLabel.Margin = New System.Windows.Forms.Padding(5)
        Me.WidthLabel.Name = StringTable.GetString(1329449)
        Me.WidthLabel.Size = New System.Drawing.Size(NumericConstants.GetValue(206), 16)
        Me.WidthLabel.TabIndex = NumericConstants.GetValue(94)
        Me.WidthLabel.Text = StringTable.GetString(1328752)
        '
        'PickButton
        '
        Me.PickButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PickButton.Location = New System.Drawing.Point(NumericConstants.GetValue(293), 5)
        Me.PickButton.Margin = New System.Windows.Forms.Padding(5)
        Me.PickButton.Name = StringTable.GetString(1328817)
        Me.PickButton.Size = New System.Drawing.Size(NumericConstants.GetValue(149), NumericConstants.GetValue(19))
        Me.PickButton.TabIndex = 3
        Me.PickButton.Text = StringTable.GetString(1328931)
        Me.HintToolTip.SetToolTip(Me.PickButton, StringTable.GetString(1328905))
        Me.PickButton.UseVisualStyleBackColor = True
        '
        'ResetButton
        '
        Me.ResetButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ResetButton.Location = New System.Drawing.Point(NumericConstants.GetValue(3200), 5)
        Me.ResetButton.Margin = New System.Windows.Forms.Padding(5)
        Me.ResetButton.Name = StringTable.GetString(1333870)
        Me.ResetButton.Size = New System.Drawing.Size(NumericConstants.GetValue(149), NumericConstants.GetValue(19))
        Me.ResetButton.TabIndex = 4
        Me.ResetButton.Text = StringTable.GetString(1333855)
        Me.HintToolTip.SetToolTip(Me.ResetButton, StringTable.GetString(1354805))
        Me.ResetButton.UseVisualStyleBackColor = True
        '
        'PatternPreview
        '
        Me.PatternPreview.BackColor = System.Drawing.Color.Transparent
        Me.PatternPreview.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PatternPreview.Location = New System.Drawing.Point(24, 22)
        Me.PatternPreview.Name = StringTable.GetString(1350067)
        Me.PatternPreview.Size = New System.Drawing.Size(NumericConstants.GetValue(98), NumericConstants.GetValue(98))
        Me.PatternPreview.TabIndex = NumericConstants.GetValue(95)
        Me.PatternPreview.TabStop = False
        Me.HintToolTip.SetToolTip(Me.PatternPreview, StringTable.GetString(1350037))
        '
        'HintToolTip
        '
        Me.HintToolTip.AutomaticDelay = NumericConstants.GetValue(158)
        Me.HintToolTip.AutoPopDelay = NumericConstants.GetValue(1392)
        Me.HintToolTip.InitialDelay = NumericConstants.GetValue(451)
        Me.HintToolTip.ReshowDelay = NumericConstants.GetValue(451)
        '
        'GradientRadioButton
        '
        Me.GradientRadioButton.AutoSize = True
        Me.GradientRadioButton.Location = New System.Drawing.Point(NumericConstants.GetValue(115), 8)
        Me.GradientRadioButton.Margin = New System.Windows.Forms.Padding(5)
        Me.GradientRadioButton.Name = StringTable.GetString(1348188)
        Me.GradientRadioButton.Size = New System.Drawing.Size(NumericConstants.GetValue(170), 20)
        Me.GradientRadioButton.TabIndex = 1
        ' The three radio buttons share FillTypePanel as parent, which makes them one mutually
        ' exclusive group. None of them sets Checked here, so all three start unchecked.
        Me.GradientRadioButton.TabStop = True
        Me.GradientRadioButton.Text = StringTable.GetString(1371346)
        Me.HintToolTip.SetToolTip(Me.GradientRadioButton, StringTable.GetString(1371417))
        Me.GradientRadioButton.UseVisualStyleBackColor = True
        '
        'SolidRadioButton
        '
        Me.SolidRadioButton.AutoSize = True
        Me.SolidRadioButton.Location = New System.Drawing.Point(NumericConstants.GetValue(2059), 8)
        Me.SolidRadioButton.Margin = New System.Windows.Forms.Padding(5)
        Me.SolidRadioButton.Name = StringTable.GetString(1371512)
        Me.SolidRadioButton.Size = New System.Drawing.Size(NumericConstants.GetValue(249), 20)
        Me.SolidRadioButton.TabIndex = 2
        Me.SolidRadioButton.TabStop = True
        Me.SolidRadioButton.Text = StringTable.GetString(1371576)
        Me.HintToolTip.SetToolTip(Me.SolidRadioButton, StringTable.GetString(1371563))
        Me.SolidRadioButton.UseVisualStyleBackColor = True
        '
        'HatchRadioButton
        '
        Me.HatchRadioButton.AutoSize = True
        Me.HatchRadioButton.Location = New System.Drawing.Point(NumericConstants.GetValue(249), 8)
        Me.HatchRadioButton.Margin = New System.Windows.Forms.Padding(5)
        Me.HatchRadioButton.Name = StringTable.GetString(1371596)
        Me.HatchRadioButton.Size = New System.Drawing.Size(NumericConstants.GetValue(103), 20)
        ' Tab order within FillTypePanel is Hatch (0), Gradient (1), Solid (2). This differs from
        ' the order in which the buttons are declared and added.
        Me.HatchRadioButton.TabIndex = 0
        Me.HatchRadioButton.TabStop = True
        Me.HatchRadioButton.Text = StringTable.GetString(1371739)
        Me.HintToolTip.SetToolTip(Me.HatchRadioButton, StringTable.GetString(1371726))
        Me.HatchRadioButton.UseVisualStyleBackColor = True
        '
        'SwatchPicture
        '
        Me.SwatchPicture.BackColor = System.Drawing.Color.Transparent
        Me.SwatchPicture.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SwatchPicture.Location = New System.Drawing.Point(6, 4)
        Me.SwatchPicture.Name = StringTable.GetString(1364298)
        Me.SwatchPicture.Size = New System.Drawing.Size(NumericConstants.GetValue(80), NumericConstants.GetValue(80))
        Me.SwatchPicture.TabIndex = NumericConstants.GetValue(36)
        Me.SwatchPicture.TabStop = False
        Me.HintToolTip.SetToolTip(Me.SwatchPicture, StringTable.GetString(1364380))
        '
        'ModeComboBox
        '
        Me.ModeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ModeComboBox.FormatString = StringTable.GetString(1323066)
        Me.ModeComboBox.FormattingEnabled = True
        Me.ModeComboBox.Items.AddRange(New Object() {StringTable.GetString(1364576), StringTable.GetString(1364618), StringTable.GetString(1364759), StringTable.GetString(1364840), StringTable.GetString(1387893), StringTable.GetString(1386604), StringTable.GetString(1386811), StringTable.GetString(1386770)})
        Me.ModeComboBox.Location = New System.Drawing.Point(NumericConstants.GetValue(249), NumericConstants.GetValue(10))
        Me.ModeComboBox.Margin = New System.Windows.Forms.Padding(5)
        Me.ModeComboBox.MaxDropDownItems = 20
        Me.ModeComboBox.Name = StringTable.GetString(1386973)
        Me.ModeComboBox.Size = New System.Drawing.Size(NumericConstants.GetValue(309), 24)
        Me.ModeComboBox.TabIndex = 1
        Me.HintToolTip.SetToolTip(Me.ModeComboBox, StringTable.GetString(1387017))
        '
        'OpacitySpinBox
        '
        Me.OpacitySpinBox.ContextMenuStrip = Me.OpacityContextMenu
        ' DecimalPlaces 1 shows one digit after the decimal point. Increment is built like
        ' WidthSpinBox's Minimum: a low word of 1 with a looked-up flags word, so each spin step
        ' is 1 scaled and signed by that word.
        Me.OpacitySpinBox.DecimalPlaces = 1
        Me.OpacitySpinBox.Increment = New Decimal(New Integer() {1, 0, 0, NumericConstants.GetValue(3174)})
        Me.OpacitySpinBox.Location = New System.Drawing.Point(NumericConstants.GetValue(40), NumericConstants.GetValue(336))
        Me.OpacitySpinBox.Margin = New System.Windows.Forms.Padding(5)
        ' Maximum and Minimum share the same low-word lookup. Minimum adds a flags word from the
        ' same index that WidthSpinBox's Minimum uses. The two bounds therefore have the same
        ' digits and differ only in the scale and sign encoded in that word.
        Me.OpacitySpinBox.Maximum = New Decimal(New Integer() {NumericConstants.GetValue(85), 0, 0, 0})
        Me.OpacitySpinBox.Minimum = New Decimal(New Integer() {NumericConstants.GetValue(85), 0, 0, NumericConstants.GetValue(3199)})
        Me.OpacitySpinBox.Name = StringTable.GetString(1387108)
        Me.OpacitySpinBox.Size = New System.Drawing.Size(NumericConstants.GetValue(33), 24)
        Me.OpacitySpinBox.TabIndex = NumericConstants.GetValue(14)
        Me.HintToolTip.SetToolTip(Me.OpacitySpinBox, StringTable.GetString(1387087))
        ' The initial Value uses the same lookup index as HeightSpinBox and AngleSpinBox. It is
        ' assigned inside the BeginInit/EndInit bracket, so it is checked against Minimum and
        ' Maximum only once initialization ends.
        Me.OpacitySpinBox.Value = New Decimal(New Integer() {NumericConstants.GetValue(32), 0, 0, 0})
        '
        'OpacityContextMenu
        '
        Me.OpacityContextMenu.ImageScalingSize = New System.Drawing.Size(20, 20)
        ' Thirteen items are added. Their caption ids match AngleContextMenu's item for item, so
        ' both menus always list the same texts in the same order. The last id is also the last
        ' StyleComboBox entry and HeightMenuItem11's caption.
        Me.OpacityContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpacityMenuItem1, Me.OpacityMenuItem2, Me.OpacityMenuItem3, Me.OpacityMenuItem4, Me.OpacityMenuItem5, Me.OpacityMenuItem6, Me.OpacityMenuItem7, Me.OpacityMenuItem8, Me.OpacityMenuItem9, Me.OpacityMenuItem10, Me.OpacityMenuItem11, Me.OpacityMenuItem12, Me.OpacityMenuItem13})
        Me.OpacityContextMenu.Name = StringTable.GetString(1323099)
        Me.OpacityContextMenu.ShowImageMargin = False
        Me.OpacityContextMenu.Size = New System.Drawing.Size(NumericConstants.GetValue(821), NumericConstants.GetValue(738))
        '
        'OpacityMenuItem1
        '
        Me.OpacityMenuItem1.Name = StringTable.GetString(1387325)
        Me.OpacityMenuItem1.Size = New System.Drawing.Size(NumericConstants.GetValue(204), 24)
        Me.OpacityMenuItem1.Text = StringTable.GetString(1375096)
        '
        'OpacityMenuItem2
        '
        Me.OpacityMenuItem2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.OpacityMenuItem2.Name = StringTable.GetString(1387358)
        Me.OpacityMenuItem2.Size = New System.Drawing.Size(NumericConstants.GetValue(204), 24)
        Me.OpacityMenuItem2.Text = StringTable.GetString(1372249)
        '
        'OpacityMenuItem3
        '
        Me.OpacityMenuItem3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.OpacityMenuItem3.Name = StringTable.GetString(1323085)
        Me.OpacityMenuItem3.Size = New System.Drawing.Size(NumericConstants.GetValue(204), 24)
        Me.OpacityMenuItem3.Text = StringTable.GetString(1323274)
        '
        'OpacityMenuItem4
        '
        Me.OpacityMenuItem4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.OpacityMenuItem4.Name = StringTable.GetString(1323264)
        Me.OpacityMenuItem4.Size = New System.Drawing.Size(NumericConstants.GetValue(204), 24)
        Me.OpacityMenuItem4.Text = StringTable.GetString(1323385)
        '
        'OpacityMenuItem5
        '
        Me.OpacityMenuItem5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.OpacityMenuItem5.Name = StringTable.GetString(1313818)
        Me.OpacityMenuItem5.Size = New System.Drawing.Size(NumericConstants.GetValue(204), 24)
        Me.OpacityMenuItem5.Text = StringTable.GetString(1313799)
        '
        'OpacityMenuItem6
        '
        Me.OpacityMenuItem6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.OpacityMenuItem6.Name = StringTable.GetString(1313917)
        Me.OpacityMenuItem6.Size = New System.Drawing.Size(NumericConstants.GetValue(204), 24)
        Me.OpacityMenuItem6.Text = StringTable.GetString(1313910)
        '
        'OpacityMenuItem7
        '
        Me.OpacityMenuItem7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.OpacityMenuItem7.Name = StringTable.GetString(1313900)
        Me.OpacityMenuItem7.Size = New System.Drawing.Size(NumericConstants.GetValue(204), 24)
        Me.OpacityMenuItem7.Text = StringTable.GetString(1313891)
        '
        'OpacityMenuItem8
        '
        Me.OpacityMenuItem8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.OpacityMenuItem8.Name = StringTable.GetString(1313874)
        Me.OpacityMenuItem8.Size = New System.Drawing.Size(NumericConstants.GetValue(204), 24)
        Me.OpacityMenuItem8.Text = StringTable.GetString(1313866)
        '
        'OpacityMenuItem9
        '
        Me.OpacityMenuItem9.Name = StringTable.GetString(1314105)
        Me.OpacityMenuItem9.Size = New System.Drawing.Size(NumericConstants.GetValue(204), 24)
        Me.OpacityMenuItem9.Text = StringTable.GetString(1314072)
        '
        'OpacityMenuItem10
        '
        Me.OpacityMenuItem10.Name = StringTable.GetString(1314219)
        Me.OpacityMenuItem10.Size = New System.Drawing.Size(NumericConstants.GetValue(204), 24)
        Me.OpacityMenuItem10.Text = StringTable.GetString(1314294)
        '
        'OpacityMenuItem11
        '
        Me.OpacityMenuItem11.Name = StringTable.GetString(1313464)
        Me.OpacityMenuItem11.Size = New System.Drawing.Size(NumericConstants.GetValue(204), 24)
        Me.OpacityMenuItem11.Text = StringTable.GetString(1313435)
        '
        'OpacityMenuItem12
        '
        Me.OpacityMenuItem12.Name = StringTable.GetString(1313526)
        Me.OpacityMenuItem12.Size = New System.Drawing.Size(NumericConstants.GetValue(204), 24)
        Me.OpacityMenuItem12.Text = StringTable.GetString(1317609)
        '
        'OpacityMenuItem13
        '
        Me.OpacityMenuItem13.Name = StringTable.GetString(1316207)
        Me.OpacityMenuItem13.Size = New System.Drawing.Size(NumericConstants.GetValue(204), 24)
        Me.OpacityMenuItem13.Text = StringTable.GetString(1324686)
        '
        'AngleSpinBox
        '
        Me.AngleSpinBox.ContextMenuStrip = Me.AngleContextMenu
        Me.AngleSpinBox.DecimalPlaces = 1
        Me.AngleSpinBox.Increment = New Decimal(New Integer() {1, 0, 0, NumericConstants.GetValue(3174)})
        Me.AngleSpinBox.Location = New System.Drawing.Point(NumericConstants.GetValue(249), NumericConstants.GetValue(336))
        Me.AngleSpinBox.Margin = New System.Windows.Forms.Padding(5)
        Me.AngleSpinBox.Maximum = New Decimal(New Integer() {NumericConstants.GetValue(85), 0, 0, 0})
        Me.AngleSpinBox.Minimum = New Decimal(New Integer() {NumericConstants.GetValue(85), 0, 0, NumericConstants.GetValue(3199)})
        Me.AngleSpinBox.Name = StringTable.GetString(1368141)
        Me.AngleSpinBox.Size = New System.Drawing.Size(NumericConstants.GetValue(33), 24)
        Me.AngleSpinBox.TabIndex = NumericConstants.GetValue(634)
        Me.HintToolTip.SetToolTip(Me.AngleSpinBox, StringTable.GetString(1368318))
        Me.AngleSpinBox.Value = New Decimal(New Integer() {NumericConstants.GetValue(32), 0, 0, 0})
        '
        'AngleContextMenu
        '
        Me.AngleContextMenu.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.AngleContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AngleMenuItem1, Me.AngleMenuItem2, Me.AngleMenuItem3, Me.AngleMenuItem4, Me.AngleMenuItem5, Me.AngleMenuItem6, Me.AngleMenuItem7, Me.AngleMenuItem8, Me.AngleMenuItem9, Me.AngleMenuItem10, Me.AngleMenuItem11, Me.AngleMenuItem12, Me.AngleMenuItem13})
        Me.AngleContextMenu.Name = StringTable.GetString(1323099)
        Me.AngleContextMenu.ShowImageMargin = False
        Me.AngleContextMenu.Size = New System.Drawing.Size(NumericConstants.GetValue(821), NumericConstants.GetValue(738))
        '
        'AngleMenuItem1
        '
        Me.AngleMenuItem1.Name = StringTable.GetString(1374921)
        Me.AngleMenuItem1.Size = New System.Drawing.Size(NumericConstants.GetValue(204), 24)
        Me.AngleMenuItem1.Text = StringTable.GetString(1375096)
        '
        'AngleMenuItem2
        '
        Me.AngleMenuItem2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.AngleMenuItem2.Name = StringTable.GetString(1374103)
        Me.AngleMenuItem2.Size = New System.Drawing.Size(NumericConstants.GetValue(204), 24)
        Me.AngleMenuItem2.Text = StringTable.GetString(1372249)
        '
        'AngleMenuItem3
        '
        Me.AngleMenuItem3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.AngleMenuItem3.Name = StringTable.GetString(1372526)
        Me.AngleMenuItem3.Size = New System.Drawing.Size(NumericConstants.GetValue(204), 24)
        Me.AngleMenuItem3.Text = StringTable.GetString(1323274)
        '
        'AngleMenuItem4
        '
        Me.AngleMenuItem4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.AngleMenuItem4.Name = StringTable.GetString(1372762)
        Me.AngleMenuItem4.Size = New System.Drawing.Size(NumericConstants.GetValue(204), 24)
        Me.AngleMenuItem4.Text = StringTable.GetString(1323385)
        '
        'AngleMenuItem5
        '
        Me.AngleMenuItem5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.AngleMenuItem5.Name = StringTable.GetString(1373048)
        Me.AngleMenuItem5.Size = New System.Drawing.Size(NumericConstants.GetValue(204), 24)
        Me.AngleMenuItem5.Text = StringTable.GetString(1313799)
        '
        'AngleMenuItem6
        '
        Me.AngleMenuItem6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.AngleMenuItem6.Name = StringTable.GetString(1373166)
        Me.AngleMenuItem6.Size = New System.Drawing.Size(NumericConstants.GetValue(204), 24)
        Me.AngleMenuItem6.Text = StringTable.GetString(1313910)
        '
        'AngleMenuItem7
        '
        Me.AngleMenuItem7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.AngleMenuItem7.Name = StringTable.GetString(1362189)
        Me.AngleMenuItem7.Size = New System.Drawing.Size(NumericConstants.GetValue(204), 24)
        Me.AngleMenuItem7.Text = StringTable.GetString(1313891)
        '
        'AngleMenuItem8
        '
        Me.AngleMenuItem8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.AngleMenuItem8.Name = StringTable.GetString(1362424)
        Me.AngleMenuItem8.Size = New System.Drawing.Size(NumericConstants.GetValue(204), 24)
        Me.AngleMenuItem8.Text = StringTable.GetString(1313866)
        '
        'AngleMenuItem9
        '
        Me.AngleMenuItem9.Name = StringTable.GetString(1357836)
        Me.AngleMenuItem9.Size = New System.Drawing.Size(NumericConstants.GetValue(204), 24)
        Me.AngleMenuItem9.Text = StringTable.GetString(1314072)
        '
        'AngleMenuItem10
        '
        Me.AngleMenuItem10.Name = StringTable.GetString(1357931)
        Me.AngleMenuItem10.Size = New System.Drawing.Size(NumericConstants.GetValue(204), 24)
        Me.AngleMenuItem10.Text = StringTable.GetString(1314294)
        '
        'AngleMenuItem11
        '
        Me.AngleMenuItem11.Name = StringTable.GetString(1357924)
        Me.AngleMenuItem11.Size = New System.Drawing.Size(NumericConstants.GetValue(204), 24)
        Me.AngleMenuItem11.Text = StringTable.GetString(1313435)
        '
        'AngleMenuItem12
        '
        Me.AngleMenuItem12.Name = StringTable.GetString(1358006)
        Me.AngleMenuItem12.Size = New System.Drawing.Size(NumericConstants.GetValue(204), 24)
        Me.AngleMenuItem12.Text = StringTable.GetString(1317609)
        '
        'AngleMenuItem13
        '
        Me.AngleMenuItem13.Name = StringTable.GetString(1357978)
        Me.AngleMenuItem13.Size = New System.Drawing.Size(NumericConstants.GetValue(204), 24)
        Me.AngleMenuItem13.Text = StringTable.GetString(1324686)
        '
        'ColorSplitButton
        '
        Me.ColorSplitButton.AnimationSpeed = 0
        Me.ColorSplitButton.ButtonCount = NumericConstants.GetValue(20)
        Me.ColorSplitButton.ButtonHeight = NumericConstants.GetValue(107)
        Me.ColorSplitButton.ButtonTextColor = System.Drawing.SystemColors.ControlText
        Me.ColorSplitButton.ButtonWidth = NumericConstants.GetValue(107)
        Me.ColorSplitButton.ColumnCount = 9
        Me.ColorSplitButton.CustomButtonShow = True
        Me.ColorSplitButton.Location = New System.Drawing.Point(NumericConstants.GetValue(249), NumericConstants.GetValue(637))
        Me.ColorSplitButton.Margin = New System.Windows.Forms.Padding(5)
        Me.ColorSplitButton.Name = StringTable.GetString(1358016)
        ' popupHelper is explicitly set to Nothing, so this button starts with no helper object
        ' attached.
        Me.ColorSplitButton.popupHelper = Nothing
        Me.ColorSplitButton.Size = New System.Drawing.Size(NumericConstants.GetValue(258), NumericConstants.GetValue(20))
        Me.ColorSplitButton.TabIndex = 8
        Me.HintToolTip.SetToolTip(Me.ColorSplitButton, StringTable.GetString(1358142))
        Me.ColorSplitButton.UseVisualStyleBackColor = True
        '
        'FillDropDownButton
        '
        Me.FillDropDownButton.AnimationSpeed = 0
        Me.FillDropDownButton.ButtonCount = NumericConstants.GetValue(20)
        Me.FillDropDownButton.ButtonHeight = NumericConstants.GetValue(107)
        Me.FillDropDownButton.ButtonTextColor = System.Drawing.SystemColors.ControlText
        Me.FillDropDownButton.ButtonWidth = NumericConstants.GetValue(107)
        Me.FillDropDownButton.ColumnCount = 9
        ' GetObject returns Nothing when no resource matches the key, which leaves Image unset. If
        ' the resource exists but is not an Image, the CType conversion throws
        ' InvalidCastException while the form is being built.
        Me.FillDropDownButton.Image = CType(resources.GetObject(StringTable.GetString(1358098)), System.Drawing.Image)
        Me.FillDropDownButton.Location = New System.Drawing.Point(NumericConstants.GetValue(135), 11)
        Me.FillDropDownButton.Margin = New System.Windows.Forms.Padding(5)
        Me.FillDropDownButton.Name = StringTable.GetString(1358190)
        Me.FillDropDownButton.popupHelper = Nothing
        Me.FillDropDownButton.Size = New System.Drawing.Size(NumericConstants.GetValue(258), NumericConstants.GetValue(20))
        Me.FillDropDownButton.TabIndex = 0
        Me.HintToolTip.SetToolTip(Me.FillDropDownButton, StringTable.GetString(1358264))
        Me.FillDropDownButton.UseVisualStyleBackColor = True
        '
        'TopDropDownButton
        '
        Me.TopDropDownButton.AnimationSpeed = 0
        Me.TopDropDownButton.ButtonCount = NumericConstants.GetValue(20)
        Me.TopDropDownButton.ButtonHeight = NumericConstants.GetValue(107)
        Me.TopDropDownButton.ButtonTextColor = System.Drawing.SystemColors.ControlText
        Me.TopDropDownButton.ButtonWidth = NumericConstants.GetValue(107)
        Me.TopDropDownButton.ColumnCount = 9
        ' TopDropDownButton loads its image the same way as FillDropDownButton, with its own
        ' StringTable key into the form's resources.
        Me.TopDropDownButton.Image = CType(resources.GetObject(StringTable.GetString(1358208)), System.Drawing.Image)
        Me.TopDropDownButton.Location = New System.Drawing.Point(NumericConstants.GetValue(249), 1)
        Me.TopDropDownButton.Margin = New System.Windows.Forms.Padding(5)
        Me.TopDropDownButton.Name = StringTable.GetString(1358326)
        Me.TopDropDownButton.popupHelper = Nothing
        Me.TopDropDownButton.Size = New System.Drawing.Size(NumericConstants.GetValue(258), NumericConstants.GetValue(20))
        Me.TopDropDownButton.TabIndex = 1
        Me.HintToolTip.SetToolTip(Me.TopDropDownButton, StringTable.GetString(1358398))
        Me.TopDropDownButton.UseVisualStyleBackColor = True
        '
        'InnerHiddenButton
        '
        Me.InnerHiddenButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.InnerHiddenButton.FlatAppearance.BorderSize = 0
        Me.InnerHiddenButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.InnerHiddenButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.InnerHiddenButton.Location = New System.Drawing.Point(NumericConstants.GetValue(271), NumericConstants.GetValue(83))
        Me.InnerHiddenButton.Margin = New System.Windows.Forms.Padding(5)
        Me.InnerHiddenButton.Name = StringTable.GetString(1356800)
        Me.InnerHiddenButton.Size = New System.Drawing.Size(NumericConstants.GetValue(116), NumericConstants.GetValue(19))
        Me.InnerHiddenButton.TabIndex = 12
        Me.InnerHiddenButton.Text = StringTable.GetString(1356989)
        Me.InnerHiddenButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.HintToolTip.SetToolTip(Me.InnerHiddenButton, StringTable.GetString(1356538))
        Me.InnerHiddenButton.UseVisualStyleBackColor = True
        ' InnerHiddenButton is created hidden. A hidden control is neither drawn nor reachable by
        ' Tab until Visible is set to True.
        Me.InnerHiddenButton.Visible = False
        '
        'FooterHiddenButton
        '
        Me.FooterHiddenButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FooterHiddenButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FooterHiddenButton.FlatAppearance.BorderSize = 0
        Me.FooterHiddenButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.FooterHiddenButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.FooterHiddenButton.Location = New System.Drawing.Point(0, 5)
        Me.FooterHiddenButton.Margin = New System.Windows.Forms.Padding(5)
        Me.FooterHiddenButton.Name = StringTable.GetString(1346586)
        Me.FooterHiddenButton.Size = New System.Drawing.Size(NumericConstants.GetValue(116), NumericConstants.GetValue(19))
        Me.FooterHiddenButton.TabIndex = 2
        Me.FooterHiddenButton.Text = StringTable.GetString(1387443)
        Me.FooterHiddenButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.HintToolTip.SetToolTip(Me.FooterHiddenButton, StringTable.GetString(1387406))
        Me.FooterHiddenButton.UseVisualStyleBackColor = True
        Me.FooterHiddenButton.Visible = False
        '
        'SideSwatch2Picture
        '
        Me.SideSwatch2Picture.BackColor = System.Drawing.Color.White
        Me.SideSwatch2Picture.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SideSwatch2Picture.Location = New System.Drawing.Point(5, 20)
        Me.SideSwatch2Picture.Name = StringTable.GetString(1385480)
        Me.SideSwatch2Picture.Size = New System.Drawing.Size(NumericConstants.GetValue(45), NumericConstants.GetValue(45))
        Me.SideSwatch2Picture.TabIndex = NumericConstants.GetValue(82)
        Me.SideSwatch2Picture.TabStop = False
        Me.HintToolTip.SetToolTip(Me.SideSwatch2Picture, StringTable.GetString(1385569))
        '
        'SideSwatch1Picture
        '
        Me.SideSwatch1Picture.BackColor = System.Drawing.Color.White
        Me.SideSwatch1Picture.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SideSwatch1Picture.Location = New System.Drawing.Point(5, NumericConstants.GetValue(17))
        Me.SideSwatch1Picture.Name = StringTable.GetString(1385621)
        Me.SideSwatch1Picture.Size = New System.Drawing.Size(NumericConstants.GetValue(45), NumericConstants.GetValue(45))
        Me.SideSwatch1Picture.TabIndex = NumericConstants.GetValue(335)
        Me.SideSwatch1Picture.TabStop = False
        Me.HintToolTip.SetToolTip(Me.SideSwatch1Picture, StringTable.GetString(1385569))
        '
        'SystemButton
        '
        Me.SystemButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.SystemButton.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.SystemButton.Location = New System.Drawing.Point(NumericConstants.GetValue(221), NumericConstants.GetValue(54))
        Me.SystemButton.Margin = New System.Windows.Forms.Padding(5)
        Me.SystemButton.Name = StringTable.GetString(1385668)
        Me.SystemButton.Size = New System.Drawing.Size(NumericConstants.GetValue(33), NumericConstants.GetValue(458))
        Me.SystemButton.TabIndex = NumericConstants.GetValue(2153)
        Me.SystemButton.Text = StringTable.GetString(1385746)
        Me.HintToolTip.SetToolTip(Me.SystemButton, StringTable.GetString(1385841))
        Me.SystemButton.UseVisualStyleBackColor = True
        Me.SystemButton.Visible = False
        '
        'GradientSplitButton
        '
        Me.GradientSplitButton.AnimationSpeed = 0
        Me.GradientSplitButton.ButtonCount = NumericConstants.GetValue(20)
        Me.GradientSplitButton.ButtonHeight = NumericConstants.GetValue(107)
        Me.GradientSplitButton.ButtonTextColor = System.Drawing.SystemColors.ControlText
        Me.GradientSplitButton.ButtonWidth = NumericConstants.GetValue(107)
        Me.GradientSplitButton.ColumnCount = 9
        Me.GradientSplitButton.CustomButtonShow = True
        Me.GradientSplitButton.Location = New System.Drawing.Point(NumericConstants.GetValue(249), 10)
        Me.GradientSplitButton.Margin = New System.Windows.Forms.Padding(5)
        Me.GradientSplitButton.Name = StringTable.GetString(1346474)
        Me.GradientSplitButton.popupHelper = Nothing
        Me.GradientSplitButton.Size = New System.Drawing.Size(NumericConstants.GetValue(258), NumericConstants.GetValue(20))
        Me.GradientSplitButton.TabIndex = 2
        Me.HintToolTip.SetToolTip(Me.GradientSplitButton, StringTable.GetString(1343727))
        Me.GradientSplitButton.UseVisualStyleBackColor = True
        '
        'ImageButton1
        '
        Me.ImageButton1.Image = CType(My.Resources.ResourceImage025, System.Drawing.Image)
        Me.ImageButton1.Location = New System.Drawing.Point(NumericConstants.GetValue(297), NumericConstants.GetValue(109))
        Me.ImageButton1.Margin = New System.Windows.Forms.Padding(5)
        Me.ImageButton1.Name = StringTable.GetString(1343841)
        Me.ImageButton1.Padding = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.ImageButton1.Size = New System.Drawing.Size(22, 22)
        Me.ImageButton1.TabIndex = NumericConstants.GetValue(113)
        Me.HintToolTip.SetToolTip(Me.ImageButton1, StringTable.GetString(1316596))
        Me.ImageButton1.UseVisualStyleBackColor = True
        '
        'ImageButton2
        '
        Me.ImageButton2.Image = CType(My.Resources.ResourceImage002, System.Drawing.Image)
        Me.ImageButton2.Location = New System.Drawing.Point(NumericConstants.GetValue(2821), NumericConstants.GetValue(109))
        Me.ImageButton2.Margin = New System.Windows.Forms.Padding(5)
        Me.ImageButton2.Name = StringTable.GetString(1344025)
        Me.ImageButton2.Padding = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.ImageButton2.Size = New System.Drawing.Size(22, 22)
        Me.ImageButton2.TabIndex = NumericConstants.GetValue(112)
        Me.HintToolTip.SetToolTip(Me.ImageButton2, StringTable.GetString(1351641))
        Me.ImageButton2.UseVisualStyleBackColor = True
        '
        'ImageButton3
        '
        Me.ImageButton3.Image = CType(My.Resources.ResourceImage003, System.Drawing.Image)
        Me.ImageButton3.Location = New System.Drawing.Point(NumericConstants.GetValue(1302), NumericConstants.GetValue(109))
        Me.ImageButton3.Margin = New System.Windows.Forms.Padding(5)
        Me.ImageButton3.Name = StringTable.GetString(1349666)
        Me.ImageButton3.Padding = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.ImageButton3.Size = New System.Drawing.Size(22, 22)
        Me.ImageButton3.TabIndex = NumericConstants.GetValue(10)
        Me.HintToolTip.SetToolTip(Me.ImageButton3, StringTable.GetString(1349720))
        Me.ImageButton3.UseVisualStyleBackColor = True
        '
        'ImageButton4
        '
        Me.ImageButton4.Image = CType(My.Resources.ResourceImage004, System.Drawing.Image)
        Me.ImageButton4.Location = New System.Drawing.Point(NumericConstants.GetValue(1884), NumericConstants.GetValue(109))
        Me.ImageButton4.Margin = New System.Windows.Forms.Padding(5)
        Me.ImageButton4.Name = StringTable.GetString(1349794)
        Me.ImageButton4.Size = New System.Drawing.Size(22, 22)
        Me.ImageButton4.TabIndex = NumericConstants.GetValue(9)
        Me.HintToolTip.SetToolTip(Me.ImageButton4, StringTable.GetString(1349880))
        Me.ImageButton4.UseVisualStyleBackColor = True
        '
        'HeightLabel
        '
        Me.HeightLabel.AutoSize = True
        Me.HeightLabel.BackColor = System.Drawing.Color.Transparent
        Me.HeightLabel.Location = New System.Drawing.Point(7, NumericConstants.GetValue(2059))
        Me.HeightLabel.Margin = New System.Windows.Forms.Padding(5)
        Me.HeightLabel.Name = StringTable.GetString(1346804)
        Me.HeightLabel.Size = New System.Drawing.Size(NumericConstants.GetValue(170), 16)
        Me.HeightLabel.TabIndex = 9
        Me.HeightLabel.Text = StringTable.GetString(1346795)
        '
        'StyleLabel
        '
        Me.StyleLabel.AutoSize = True
        Me.StyleLabel.Location = New System.Drawing.Point(7, NumericConstants.GetValue(732))
        Me.StyleLabel.Margin = New System.Windows.Forms.Padding(5)
        Me.StyleLabel.Name = StringTable.GetString(1346775)
        Me.StyleLabel.Size = New System.Drawing.Size(NumericConstants.GetValue(111), 16)
        Me.StyleLabel.TabIndex = 7
        ' StyleLabel and GradientLabel display the same StringTable text, so editing that entry
        ' changes both labels.
        Me.StyleLabel.Text = StringTable.GetString(1357845)
        '
        'CaptionLabel
        '
        Me.CaptionLabel.AutoSize = True
        Me.CaptionLabel.Location = New System.Drawing.Point(NumericConstants.GetValue(198), NumericConstants.GetValue(817))
        Me.CaptionLabel.Margin = New System.Windows.Forms.Padding(5)
        Me.CaptionLabel.Name = StringTable.GetString(1346952)
        Me.CaptionLabel.Size = New System.Drawing.Size(21, 16)
        Me.CaptionLabel.TabIndex = NumericConstants.GetValue(190)
        Me.CaptionLabel.Text = StringTable.GetString(1347461)
        '
        'SwatchLabel
        '
        Me.SwatchLabel.AutoSize = True
        Me.SwatchLabel.Location = New System.Drawing.Point(NumericConstants.GetValue(34), NumericConstants.GetValue(817))
        Me.SwatchLabel.Margin = New System.Windows.Forms.Padding(5)
        Me.SwatchLabel.Name = StringTable.GetString(1347576)
        Me.SwatchLabel.Size = New System.Drawing.Size(20, 16)
        Me.SwatchLabel.TabIndex = NumericConstants.GetValue(39)
        Me.SwatchLabel.Text = StringTable.GetString(1347549)
        '
        'SwatchPanel
        '
        Me.SwatchPanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.SwatchPanel.BackColor = System.Drawing.Color.Transparent
        Me.SwatchPanel.Controls.Add(Me.PatternPreview)
        Me.SwatchPanel.Controls.Add(Me.SwatchPicture)
        Me.SwatchPanel.Location = New System.Drawing.Point(NumericConstants.GetValue(2038), NumericConstants.GetValue(458))
        Me.SwatchPanel.Name = StringTable.GetString(1345556)
        Me.SwatchPanel.Size = New System.Drawing.Size(NumericConstants.GetValue(28), NumericConstants.GetValue(190))
        Me.SwatchPanel.TabIndex = NumericConstants.GetValue(40)
        '
        'OpacityLabel
        '
        Me.OpacityLabel.AutoSize = True
        Me.OpacityLabel.Location = New System.Drawing.Point(7, NumericConstants.GetValue(81))
        Me.OpacityLabel.Margin = New System.Windows.Forms.Padding(5)
        Me.OpacityLabel.Name = StringTable.GetString(1345662)
        Me.OpacityLabel.Size = New System.Drawing.Size(NumericConstants.GetValue(33), 16)
        Me.OpacityLabel.TabIndex = NumericConstants.GetValue(303)
        Me.OpacityLabel.Text = StringTable.GetString(1362443)
        '
        'SideTitleLabel
        '
        Me.SideTitleLabel.Location = New System.Drawing.Point(11, 0)
        Me.SideTitleLabel.Margin = New System.Windows.Forms.Padding(5)
        Me.SideTitleLabel.Name = StringTable.GetString(1362919)
        Me.SideTitleLabel.Size = New System.Drawing.Size(NumericConstants.GetValue(356), 16)
        Me.SideTitleLabel.TabIndex = NumericConstants.GetValue(303)
        Me.SideTitleLabel.Text = StringTable.GetString(1361474)
        ' The looked-up integer is cast directly to ContentAlignment. CType does not check that
        ' the number is a defined member of the enum, so the returned value alone decides the
        ' alignment. SideInfoLabel uses the same index.
        Me.SideTitleLabel.TextAlign = CType(NumericConstants.GetValue(112), System.Drawing.ContentAlignment)
        '
        'SideInfoLabel
        '
        Me.SideInfoLabel.Location = New System.Drawing.Point(17, NumericConstants.GetValue(740))
        Me.SideInfoLabel.Margin = New System.Windows.Forms.Padding(5)
        Me.SideInfoLabel.Name = StringTable.GetString(1361576)
        Me.SideInfoLabel.Size = New System.Drawing.Size(NumericConstants.GetValue(251), 20)
        Me.SideInfoLabel.TabIndex = NumericConstants.GetValue(336)
        Me.SideInfoLabel.Text = StringTable.GetString(1361568)
        Me.SideInfoLabel.TextAlign = CType(NumericConstants.GetValue(112), System.Drawing.ContentAlignment)
        '
        'RefreshTimer
        '
        Me.RefreshTimer.Enabled = True
        Me.RefreshTimer.Interval = NumericConstants.GetValue(141)
        '
        'BorderPanel
        '
        Me.BorderPanel.Controls.Add(Me.ContentPanel)
        Me.BorderPanel.Location = New System.Drawing.Point(5, 5)
        Me.BorderPanel.Name = StringTable.GetString(1360670)
        Me.BorderPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.BorderPanel.Size = New System.Drawing.Size(NumericConstants.GetValue(145), NumericConstants.GetValue(1001))
        Me.BorderPanel.TabIndex = 0
        '
        'ContentPanel
        '
        Me.ContentPanel.BackColor = System.Drawing.Color.White
        ' All four children dock Top, and Windows Forms docks them starting from the control added
        ' last. Top to bottom, the order is therefore TopPanel, FillTypePanel, GradientPanel,
        ' MainHeadingPanel. Reordering these Add calls reorders the sections on screen.
        Me.ContentPanel.Controls.Add(Me.MainHeadingPanel)
        Me.ContentPanel.Controls.Add(Me.GradientPanel)
        Me.ContentPanel.Controls.Add(Me.FillTypePanel)
        Me.ContentPanel.Controls.Add(Me.TopPanel)
        Me.ContentPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentPanel.Location = New System.Drawing.Point(1, 1)
        Me.ContentPanel.Name = StringTable.GetString(1367056)
        ' Padding of 10 insets the docked children from ContentPanel's edges, which is why
        ' TopPanel, the first section docked, is at (10,10).
        Me.ContentPanel.Padding = New System.Windows.Forms.Padding(10)
        Me.ContentPanel.Size = New System.Drawing.Size(NumericConstants.GetValue(3201), NumericConstants.GetValue(994))
        Me.ContentPanel.TabIndex = 0
        '
        'MainHeadingPanel
        '
        Me.MainHeadingPanel.Controls.Add(Me.OptionsPanel)
        Me.MainHeadingPanel.Controls.Add(Me.ColorsPanel)
        Me.MainHeadingPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.MainHeadingPanel.LabelText = StringTable.GetString(1367557)
        Me.MainHeadingPanel.Location = New System.Drawing.Point(10, NumericConstants.GetValue(61))
        Me.MainHeadingPanel.Name = StringTable.GetString(1367619)
        Me.MainHeadingPanel.Size = New System.Drawing.Size(NumericConstants.GetValue(2041), NumericConstants.GetValue(3202))
        Me.MainHeadingPanel.TabIndex = NumericConstants.GetValue(335)
        '
        'OptionsPanel
        '
        Me.OptionsPanel.Controls.Add(Me.SwatchPanel)
        Me.OptionsPanel.Controls.Add(Me.OptionsLabel)
        Me.OptionsPanel.Controls.Add(Me.WidthLabel)
        Me.OptionsPanel.Controls.Add(Me.AngleSpinBox)
        Me.OptionsPanel.Controls.Add(Me.OptionsHeading)
        Me.OptionsPanel.Controls.Add(Me.WidthSpinBox)
        Me.OptionsPanel.Controls.Add(Me.ModeComboBox)
        Me.OptionsPanel.Controls.Add(Me.OpacitySpinBox)
        Me.OptionsPanel.Controls.Add(Me.CaptionLabel)
        Me.OptionsPanel.Controls.Add(Me.SystemButton)
        Me.OptionsPanel.Controls.Add(Me.SwatchLabel)
        Me.OptionsPanel.Controls.Add(Me.OpacityLabel)
        Me.OptionsPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.OptionsPanel.Location = New System.Drawing.Point(1, NumericConstants.GetValue(293))
        Me.OptionsPanel.Name = StringTable.GetString(1364215)
        Me.OptionsPanel.Size = New System.Drawing.Size(NumericConstants.GetValue(1538), NumericConstants.GetValue(730))
        Me.OptionsPanel.TabIndex = 4
        '
        'OptionsLabel
        '
        Me.OptionsLabel.AutoSize = True
        Me.OptionsLabel.Location = New System.Drawing.Point(7, NumericConstants.GetValue(20))
        Me.OptionsLabel.Margin = New System.Windows.Forms.Padding(5)
        Me.OptionsLabel.Name = StringTable.GetString(1364162)
        Me.OptionsLabel.Size = New System.Drawing.Size(NumericConstants.GetValue(119), 16)
        Me.OptionsLabel.TabIndex = NumericConstants.GetValue(10)
        Me.OptionsLabel.Text = StringTable.GetString(1364283)
        '
        'OptionsHeading
        '
        Me.OptionsHeading.Dock = System.Windows.Forms.DockStyle.Top
        Me.OptionsHeading.LabelText = StringTable.GetString(1364225)
        Me.OptionsHeading.Location = New System.Drawing.Point(0, 0)
        Me.OptionsHeading.Name = StringTable.GetString(1364315)
        Me.OptionsHeading.Size = New System.Drawing.Size(NumericConstants.GetValue(1538), 21)
        Me.OptionsHeading.TabIndex = NumericConstants.GetValue(112)
        '
        'ColorsPanel
        '
        Me.ColorsPanel.Controls.Add(Me.ImageButton1)
        Me.ColorsPanel.Controls.Add(Me.ImageButton2)
        Me.ColorsPanel.Controls.Add(Me.ImageButton3)
        Me.ColorsPanel.Controls.Add(Me.ImageButton4)
        Me.ColorsPanel.Controls.Add(Me.ColorsHintLabel)
        Me.ColorsPanel.Controls.Add(Me.Label2)
        Me.ColorsPanel.Controls.Add(Me.InnerHiddenButton)
        Me.ColorsPanel.Controls.Add(Me.ColorPreview)
        Me.ColorsPanel.Controls.Add(Me.FillDropDownButton)
        Me.ColorsPanel.Controls.Add(Me.PreviewPanel)
        Me.ColorsPanel.Controls.Add(Me.HeightLabel)
        Me.ColorsPanel.Controls.Add(Me.StyleLabel)
        Me.ColorsPanel.Controls.Add(Me.CancelButton)
        Me.ColorsPanel.Controls.Add(Me.ColorComboBox)
        Me.ColorsPanel.Controls.Add(Me.ColorSplitButton)
        Me.ColorsPanel.Controls.Add(Me.StyleComboBox)
        Me.ColorsPanel.Controls.Add(Me.OkButton)
        Me.ColorsPanel.Controls.Add(Me.HeightSpinBox)
        Me.ColorsPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.ColorsPanel.Location = New System.Drawing.Point(1, 19)
        Me.ColorsPanel.Name = StringTable.GetString(1354875)
        ' The bottom padding of 20 affects docked or auto-sized content only. The absolutely
        ' placed children above are not moved by it.
        Me.ColorsPanel.Padding = New System.Windows.Forms.Padding(0, 0, 0, 20)
        Me.ColorsPanel.Size = New System.Drawing.Size(NumericConstants.GetValue(1538), NumericConstants.GetValue(160))
        Me.ColorsPanel.TabIndex = 3
        '
        'ColorsHintLabel
        '
        Me.ColorsHintLabel.AutoSize = True
        Me.ColorsHintLabel.Location = New System.Drawing.Point(7, 21)
        Me.ColorsHintLabel.Margin = New System.Windows.Forms.Padding(5)
        Me.ColorsHintLabel.Name = StringTable.GetString(1354844)
        Me.ColorsHintLabel.Size = New System.Drawing.Size(NumericConstants.GetValue(674), 16)
        Me.ColorsHintLabel.TabIndex = NumericConstants.GetValue(107)
        Me.ColorsHintLabel.Text = StringTable.GetString(1359767)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(NumericConstants.GetValue(2774), NumericConstants.GetValue(57))
        Me.Label2.Margin = New System.Windows.Forms.Padding(5)
        Me.Label2.Name = StringTable.GetString(1359862)
        Me.Label2.Size = New System.Drawing.Size(19, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = StringTable.GetString(1359822)
        '
        'GradientPanel
        '
        Me.GradientPanel.Controls.Add(Me.GradientSplitButton)
        Me.GradientPanel.Controls.Add(Me.GradientLabel)
        Me.GradientPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.GradientPanel.Location = New System.Drawing.Point(10, NumericConstants.GetValue(104))
        Me.GradientPanel.Name = StringTable.GetString(1359809)
        Me.GradientPanel.Size = New System.Drawing.Size(NumericConstants.GetValue(2041), NumericConstants.GetValue(91))
        Me.GradientPanel.TabIndex = 2
        '
        'GradientLabel
        '
        Me.GradientLabel.AutoSize = True
        Me.GradientLabel.BackColor = System.Drawing.Color.Transparent
        Me.GradientLabel.Location = New System.Drawing.Point(NumericConstants.GetValue(629), 20)
        Me.GradientLabel.Margin = New System.Windows.Forms.Padding(5)
        Me.GradientLabel.Name = StringTable.GetString(1357873)
        Me.GradientLabel.Size = New System.Drawing.Size(NumericConstants.GetValue(111), 16)
        Me.GradientLabel.TabIndex = 1
        Me.GradientLabel.Text = StringTable.GetString(1357845)
        '
        'FillTypePanel
        '
        Me.FillTypePanel.Controls.Add(Me.FillTypeLabel)
        Me.FillTypePanel.Controls.Add(Me.HatchRadioButton)
        Me.FillTypePanel.Controls.Add(Me.GradientRadioButton)
        Me.FillTypePanel.Controls.Add(Me.SolidRadioButton)
        Me.FillTypePanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.FillTypePanel.Location = New System.Drawing.Point(10, NumericConstants.GetValue(248))
        Me.FillTypePanel.Name = StringTable.GetString(1367710)
        Me.FillTypePanel.Size = New System.Drawing.Size(NumericConstants.GetValue(2041), NumericConstants.GetValue(114))
        Me.FillTypePanel.TabIndex = 1
        '
        'FillTypeLabel
        '
        Me.FillTypeLabel.AutoSize = True
        Me.FillTypeLabel.Location = New System.Drawing.Point(NumericConstants.GetValue(161), 10)
        Me.FillTypeLabel.Margin = New System.Windows.Forms.Padding(5)
        Me.FillTypeLabel.Name = StringTable.GetString(1367785)
        Me.FillTypeLabel.Size = New System.Drawing.Size(NumericConstants.GetValue(648), 16)
        Me.FillTypeLabel.TabIndex = NumericConstants.GetValue(112)
        Me.FillTypeLabel.Text = StringTable.GetString(1367765)
        '
        'TopPanel
        '
        Me.TopPanel.Controls.Add(Me.TopLabel)
        Me.TopPanel.Controls.Add(Me.TopDropDownButton)
        Me.TopPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopPanel.Location = New System.Drawing.Point(10, 10)
        Me.TopPanel.Name = StringTable.GetString(1367920)
        Me.TopPanel.Size = New System.Drawing.Size(NumericConstants.GetValue(2041), NumericConstants.GetValue(258))
        Me.TopPanel.TabIndex = 0
        '
        'TopLabel
        '
        Me.TopLabel.AutoSize = True
        Me.TopLabel.Location = New System.Drawing.Point(NumericConstants.GetValue(161), 11)
        Me.TopLabel.Margin = New System.Windows.Forms.Padding(5)
        Me.TopLabel.Name = StringTable.GetString(1364052)
        Me.TopLabel.Size = New System.Drawing.Size(NumericConstants.GetValue(89), 16)
        Me.TopLabel.TabIndex = NumericConstants.GetValue(9)
        Me.TopLabel.Text = StringTable.GetString(1364045)
        '
        'FormBackPanel
        '
        Me.FormBackPanel.Controls.Add(Me.BorderPanel)
        Me.FormBackPanel.Controls.Add(Me.SidePanel)
        Me.FormBackPanel.Controls.Add(Me.FooterPanel)
        Me.FormBackPanel.Location = New System.Drawing.Point(0, 0)
        Me.FormBackPanel.Name = StringTable.GetString(1364110)
        ' Padding insets docked children by 5 on the left and top only. This matches SidePanel's y
        ' of 5, FooterPanel's x of 5, and BorderPanel's manual placement at (5,5).
        Me.FormBackPanel.Padding = New System.Windows.Forms.Padding(5, 5, 0, 0)
        ' FormBackPanel is not docked. It uses the same two Size lookups as the form's ClientSize,
        ' so it covers the client area only while both keep using those indexes.
        Me.FormBackPanel.Size = New System.Drawing.Size(NumericConstants.GetValue(999), NumericConstants.GetValue(549))
        Me.FormBackPanel.TabIndex = 0
        '
        'SidePanel
        '
        Me.SidePanel.Controls.Add(Me.SideSwatch1Picture)
        Me.SidePanel.Controls.Add(Me.SideSwatch2Picture)
        Me.SidePanel.Controls.Add(Me.SideTitleLabel)
        Me.SidePanel.Controls.Add(Me.SideInfoLabel)
        Me.SidePanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.SidePanel.Location = New System.Drawing.Point(NumericConstants.GetValue(763), 5)
        Me.SidePanel.Name = StringTable.GetString(1371873)
        Me.SidePanel.Size = New System.Drawing.Size(NumericConstants.GetValue(76), NumericConstants.GetValue(1001))
        Me.SidePanel.TabIndex = 1
        '
        'FooterPanel
        '
        Me.FooterPanel.Controls.Add(Me.PickButton)
        Me.FooterPanel.Controls.Add(Me.FooterHiddenButton)
        Me.FooterPanel.Controls.Add(Me.ResetButton)
        Me.FooterPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FooterPanel.Location = New System.Drawing.Point(5, NumericConstants.GetValue(1003))
        Me.FooterPanel.Name = StringTable.GetString(1372142)
        Me.FooterPanel.Size = New System.Drawing.Size(NumericConstants.GetValue(1338), NumericConstants.GetValue(108))
        Me.FooterPanel.TabIndex = 2
        '
        'FillColorFrm2
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(NumericConstants.GetValue(999), NumericConstants.GetValue(549))
        Me.Controls.Add(Me.FormBackPanel)
        ' FixedDialog with no maximize or minimize box keeps the size fixed at ClientSize. No icon
        ' and no taskbar entry make it behave as a secondary dialog.
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = StringTable.GetString(1370173)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        ' CenterParent places the dialog over its owner when it is shown modally with an owner.
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = StringTable.GetString(1370401)
        ' The form's own hint uses the same StringTable id as CancelButton's hint.
        Me.HintToolTip.SetToolTip(Me, StringTable.GetString(1337040))
        ' EndInit calls come in the same order as the BeginInit calls at the top, so each picture
        ' box and spin box finishes initialization, including any deferred range check of Value,
        ' after all its properties are set.
        CType(Me.ColorPreview, System.ComponentModel.ISupportInitialize).EndInit()
        ' ResumeLayout(False) re-enables layout without forcing an immediate pass. Containers that
        ' need one get an explicit PerformLayout right after.
        Me.PreviewPanel.ResumeLayout(False)
        Me.ColorContextMenu.ResumeLayout(False)
        CType(Me.HeightSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HeightContextMenu.ResumeLayout(False)
        CType(Me.WidthSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WidthContextMenu.ResumeLayout(False)
        CType(Me.PatternPreview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SwatchPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OpacitySpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OpacityContextMenu.ResumeLayout(False)
        CType(Me.AngleSpinBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AngleContextMenu.ResumeLayout(False)
        CType(Me.SideSwatch2Picture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SideSwatch1Picture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SwatchPanel.ResumeLayout(False)
        Me.BorderPanel.ResumeLayout(False)
        Me.ContentPanel.ResumeLayout(False)
        Me.MainHeadingPanel.ResumeLayout(False)
        ' These PerformLayout calls give MainHeadingPanel, OptionsPanel, ColorsPanel,
        ' GradientPanel, FillTypePanel and TopPanel an immediate layout pass. AutoSize captions
        ' and docked children are then measured before the form's own layout resumes.
        Me.MainHeadingPanel.PerformLayout()
        Me.OptionsPanel.ResumeLayout(False)
        Me.OptionsPanel.PerformLayout()
        Me.ColorsPanel.ResumeLayout(False)
        Me.ColorsPanel.PerformLayout()
        Me.GradientPanel.ResumeLayout(False)
        Me.GradientPanel.PerformLayout()
        Me.FillTypePanel.ResumeLayout(False)
        Me.FillTypePanel.PerformLayout()
        Me.TopPanel.ResumeLayout(False)
        Me.TopPanel.PerformLayout()
        Me.FormBackPanel.ResumeLayout(False)
        Me.SidePanel.ResumeLayout(False)
        Me.FooterPanel.ResumeLayout(False)
        ' The form resumes last, so its single layout pass sees FormBackPanel and every nested
        ' panel already resumed and measured.
        Me.ResumeLayout(False)

    End Sub

End Class
