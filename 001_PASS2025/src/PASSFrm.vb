' A main window that browses procedures in a tree. Mouse selections, and clicks on an already
' selected frame node, pass the node's Tag to FillCategoryWindow. Top-level nodes from AddTreeNode
' carry an integer tag, children from BuildTreeNode carry a "Frame n" string, and the toolbar
' buttons pass the strings "1", "2" or "3" to the same window. When the form is first shown,
' RunStartupSequence opens any chosen startup windows, then lays out the form and starts the
' update check and background tasks. Other handlers open options and help, refresh or reload data,
' and size buttons to their wrapped text.
Partial Public Class PASSFrm
    Inherits System.Windows.Forms.Form

    Friend WithEvents MainPanel As GALVITRO2.PanelNC
    Friend WithEvents OrangeActionButton As GALVITRO2.ButtonOrange
    Friend WithEvents StatusLabel2 As GALVITRO2.LabelNC
    Friend WithEvents SidePanel As GALVITRO2.PanelNC
    Friend WithEvents SecondaryButton As GALVITRO2.ButtonNC
    Friend WithEvents RefreshTimer As System.Windows.Forms.Timer
    Friend WithEvents ToolsSeparatorOne As System.Windows.Forms.ToolStripSeparator
    Public WithEvents Menu_Tools_SDEstimator As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Menu_Tools_Means2Sm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsSeparatorTwo As System.Windows.Forms.ToolStripSeparator
    Public WithEvents Menu_Tools_RandomizationLists As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents ViewSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExtraMenuItemOne2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExtraMenuItemTwo2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExtraMenuItemThree As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExtraMenuItemFour As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExtraMenuItemFive As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Menu_View_AppZoom As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Menu_View As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The three list menus are created along with the form instance, so they exist before any code
    ''' styles or fills them.
    ''' </summary>
    Public WithEvents RecentList As New System.Windows.Forms.ContextMenuStrip
    Public WithEvents FavoritesList As New System.Windows.Forms.ContextMenuStrip
    Public WithEvents CurrentsList As New System.Windows.Forms.ContextMenuStrip

    ''' <summary>
    ''' Runs when the form is first displayed. A StartupScreen of 0 opens the start page, a value in
    ''' the two-value range from the constant opens the tips, and any other value shows neither. A
    ''' LaunchMode of 1 also opens the getting-started window. Layout, the update check and the
    ''' background tasks then start in that order.
    ''' </summary>
    Private Sub RunStartupSequence(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Shown

        LayoutMetrics.ApplyPanelStyle(PanelOne)
        ButtonPanel.Focus()

        If Not GlobalState.Options.SkipStartupScreens Then
            Select Case GlobalState.Options.StartupScreen
                Case 0
                    StartPageFrm.ShowStartPage()
                Case NumericConstants.ConstantHashValue(7) To NumericConstants.ConstantHashValue(7) + 1
                    TipsFrm.ShowTips()
            End Select
        End If

        If GlobalState.LaunchMode = 1 Then
            WindowHelpers.ShowAndActivate(GettingStartedFrm)
        End If

        LayoutMetrics.UpdateLayout()
        UpdateHelper.RunUpdateAsync()
        GlobalState.Services.BackgroundTasks.Start()

    End Sub

    ''' <summary>
    ''' Sets a button's height so its wrapped text fits. The width available is a reference button's
    ''' width, less the button's image (zooms 1 and 2), its padding and a scaled margin. NewFont is
    ''' the number of lines the reference height already holds. Each line beyond that adds one
    ''' measured text height plus a fixed extra. Example: at zoom 1 NewFont is 1, so text that wraps
    ''' to 3 lines gives DeltaFont 2 and adds two line heights to the reference height.
    ''' </summary>
    Private Sub ResizeButtonToFit(ByRef MyButton As Windows.Forms.Button, ByVal WhichZoom As Integer)

        Dim MyMeasureButton As New GALVITRO2.ButtonOrange
        Dim MyGraphic As Drawing.Graphics
        Dim MyWidth As Single
        Dim SizeF1 As System.Drawing.SizeF
        Dim FontSize As Integer
        Dim NewFont As Integer
        Dim DeltaFont As Integer

        Select Case WhichZoom

            Case 1
                MyMeasureButton = ApplyButton
                MyWidth = MyMeasureButton.Width - MyButton.Image.Width - MyButton.Padding.Left - MyButton.Padding.Right - LayoutMetrics.ScaleSize(NumericConstants.ConstantHashValue(26), 0)
                NewFont = 1

            Case 2
                MyMeasureButton = SaveButton
                MyWidth = MyMeasureButton.Width - MyButton.Image.Width - MyButton.Padding.Left - MyButton.Padding.Right - LayoutMetrics.ScaleSize(NumericConstants.ConstantHashValue(26), 0)
                NewFont = NumericConstants.ConstantHashValue(7)

            Case 3
                MyMeasureButton = OpenButton
                MyWidth = MyMeasureButton.Width - MyButton.Padding.Left - MyButton.Padding.Right - LayoutMetrics.ScaleSize(10, 0)
                NewFont = 3

        End Select

        ' This Graphics is used only for measuring and is disposed at the end of the method.
        MyGraphic = MyButton.CreateGraphics

        FontSize = TextFormatter.CountWrappedLines(MyWidth, MyButton.Text, MyGraphic, MyButton.Font)

        With MyMeasureButton
            If FontSize > NewFont Then
                DeltaFont = FontSize - NewFont
                SizeF1 = MyGraphic.MeasureString(MyButton.Text, MyButton.Font)
                ' Measured with no width limit, SizeF1.Height is the height of the unwrapped text,
                ' and it is added once for each line beyond NewFont.
                MyButton.Height = .Height + (SizeF1.Height + NumericConstants.SingleValue(0)) * DeltaFont

            Else
                MyButton.Height = .Height

            End If
        End With

        MyGraphic.Dispose()

    End Sub

    Private Sub OpenOptionsDialog(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OptionsButton.Click

        ' DoEvents handles pending window messages, such as repainting after the click, before the
        ' modal dialog takes over the message loop.
        System.Windows.Forms.Application.DoEvents()

        ' Placed here, as MessageBoxHelper places its dialog, not centred again by ShowDialog.
        OptionsFrm.StartPosition = FormStartPosition.Manual
        WindowHelpers.PositionFormRelativeTo(1, Me, OptionsFrm)
        ' Centred on a smaller main window it would start above or left of the screen.
        OptionsFrm.Left = Math.Max(OptionsFrm.Left, 0)
        OptionsFrm.Top = Math.Max(OptionsFrm.Top, 0)
        LayoutMetrics.ApplyWindowSettings()
        ' ShowDialog returns only after the options window closes, so the Dispose below runs after
        ' the user is done with it.
        OptionsFrm.ShowDialog(Me)
        ' A new window next time, filled again from the kept settings.
        OptionsFrm.Dispose()

    End Sub

    Private Sub RefreshAfterIdle(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RefreshButton.Click

        ' GetDocsClick runs only after the pending messages have been handled.
        System.Windows.Forms.Application.DoEvents()
        GetDocsClick()

    End Sub

    Private Sub HandleFirstSlotClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FirstSlotButton.Click

        ' Clicks before _isLoaded is true are ignored. Each slot button passes its own number, 1
        ' to 3, to PrepareForClosingCalculator.
        If _isLoaded Then Call PrepareForClosingCalculator(1)

    End Sub

    Private Sub HandleSecondSlotClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SecondSlotButton.Click

        If _isLoaded Then Call PrepareForClosingCalculator(2)

    End Sub

    Private Sub HandleTwelfthSlotClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ThirdSlotButton.Click

        If _isLoaded Then Call PrepareForClosingCalculator(3)

    End Sub

    Private Sub ExpandTreeNodes(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExpandButton.Click

        ProcedureTree.ExpandAll()

    End Sub

    Private Sub CollapseTreeNodes(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CollapseButton.Click

        ProcedureTree.CollapseAll()

    End Sub

    ''' <summary>
    ''' Gives all four context menus the font of TopMenuItemSecond, so they match that menu item.
    ''' </summary>
    Private Sub RefreshContextMenus()

        LayoutMetrics.SetContextMenuFont(RecentList, TopMenuItemSecond.Font)
        LayoutMetrics.SetContextMenuFont(FavoritesList, TopMenuItemSecond.Font)
        LayoutMetrics.SetContextMenuFont(CurrentsList, TopMenuItemSecond.Font)
        LayoutMetrics.SetContextMenuFont(ContextMenu, TopMenuItemSecond.Font)

    End Sub

    ''' <summary>
    ''' Both buttons open the same help topic.
    ''' </summary>
    Private Sub OpenHelpTopic(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SecondaryButton.Click, OkButton.Click

        MenuActions.ShowHelpTopic(NumericConstants.ConstantHashValue(6))

    End Sub

    Private Sub ReloadData(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ReloadButton.Click

        ProcedureListFrm.ReloadProcedures()

    End Sub

    Private Sub ClearTreeSelection(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ClearSelectionButton.Click

        ' The selection is cleared after the fill. Because OnTreeNodeAction acts only on mouse
        ' selections, the clearing fills nothing, and the next click on any node raises
        ' AfterSelect again.
        FillCategoryWindow(CStr(1))
        ProcedureTree.SelectedNode = Nothing

    End Sub

    Private Sub ShowStatusAndClearSelection(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles StatusButton.Click

        FillCategoryWindow(CStr(2))
        ProcedureTree.SelectedNode = Nothing
        ' Works like the clear button but passes "2", and also empties MenuItemTwo's text.
        MenuItemTwo.Text = ""

    End Sub

    Private Sub ShowAlternateStatus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AlternateStatusButton.Click

        FillCategoryWindow(CStr(3))
        ProcedureTree.SelectedNode = Nothing
        MenuItemTwo.Text = ""

    End Sub

    ''' <summary>
    ''' Adds the node at the root of ProcedureTree with the integer LookupNumber as its Tag. The
    ''' node is handed back through Node, so BuildTreeNode can hang children under it.
    ''' </summary>
    Private Sub AddTreeNode(ByVal LookupNumber As Integer, ByVal ItemText As String, ByRef Node As Windows.Forms.TreeNode)

        Dim tnCustomerChildNode As New Windows.Forms.TreeNode

        tnCustomerChildNode.Text = ItemText
        tnCustomerChildNode.Name = ItemText
        tnCustomerChildNode.Tag = LookupNumber
        ProcedureTree.Nodes.Add(tnCustomerChildNode)
        Node = tnCustomerChildNode

    End Sub

    Private Sub OnTreeNodeAction(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.TreeViewEventArgs) Handles ProcedureTree.AfterSelect

        ' Only mouse selections fill the window. Keyboard moves do not, and neither does code that
        ' sets SelectedNode, such as the clear buttons.
        If eventArgs.Action = TreeViewAction.ByMouse Then
            ' The Tag here may be an integer from AddTreeNode or a "Frame n" string from
            ' BuildTreeNode.
            Call FillCategoryWindow(eventArgs.Node.Tag)

        End If

    End Sub

    ''' <summary>
    ''' A click on a procedure node that is already selected raises no AfterSelect. Under Mono the
    ''' tree selects its top node on the first click without ByMouse, so the top procedure of the
    ''' Search, Favorites and Recent lists opens here.
    ''' </summary>
    Private Sub OnTreeNodeClick(ByVal sender As Object, ByVal e As TreeNodeMouseClickEventArgs) Handles ProcedureTree.NodeMouseClick
        If e.Button = MouseButtons.Left AndAlso e.Node Is ProcedureTree.SelectedNode AndAlso TypeOf e.Node.Tag Is String Then FillCategoryWindow(e.Node.Tag)
    End Sub

    ''' <summary>
    ''' A LookupNumber of 1 adds a child under node with icon 3 and returns it in node2. A
    ''' LookupNumber of 2 adds a grandchild under the latest node2 with icon 2, so a level-1 call
    ''' must come before its level-2 calls. Any other value builds a node that is never added. The
    ''' "Frame n" Tag, made from TestNumber, is the string the tree click handlers pass on.
    ''' </summary>
    Private Sub BuildTreeNode(ByVal LookupNumber As Integer, ByVal TestNumber As Integer, ByVal ItemText As String, ByRef node As System.Windows.Forms.TreeNode, ByRef node2 As System.Windows.Forms.TreeNode)

        Dim tnChildNode As New Windows.Forms.TreeNode
        Dim SubCat As Integer

        With tnChildNode
            .Text = ItemText
            .Name = ItemText
            .Tag = "Frame " & TestNumber.ToString
            SubCat = LookupNumber

            Select Case SubCat

                Case 1
                    .ImageIndex = 3
                    node.Nodes.Add(tnChildNode)
                    node2 = tnChildNode

                Case 2
                    .ImageIndex = 2
                    node2.Nodes.Add(tnChildNode)

            End Select
        End With

    End Sub

    ''' <summary>
    ''' Rebuilds the category buttons from one entry of _buttonCategories. It adds one button for
    ''' each distinct level, titled from GlobalState.Procedures, then sets the label to the level
    ''' label followed by the button count.
    ''' </summary>
    Private Sub LoadCategoryButtons(ByVal CategoryIndex As Integer)

        Dim Category As ReportModels.LevelSpec
        Dim UsedLevels() As Integer
        Dim ButtonCount As Integer
        Dim xx As Integer

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Category = _buttonCategories(CategoryIndex)
        ClearCategoryButtons()
        ReDim ButtonCats(0)
        ReDim UsedLevels(Category.Levels.Length - 1)
        ButtonCount = 0

        ' Levels(0) is skipped. UsedLevels starts as all zeros, so a level of 0 counts as used and
        ' gets no button. Distinct levels are stored from index 1, and ButtonCount can reach at
        ' most Levels.Length - 1, which fits the array.
        For xx = 1 To Category.Levels.Length - 1

            ' Example: Levels of {5, 4, 7, 4} skips the 5, adds buttons for 4 and 7, and ends with
            ' ButtonCount at 2.
            If Not UsedLevels.Contains(Category.Levels(xx)) Then
                AddCategoryButton(GlobalState.Procedures(Category.Levels(xx)).Title, Category.Levels(xx))
                ButtonCount += 1
                UsedLevels(ButtonCount) = Category.Levels(xx)

            End If

        Next xx

        ReDim UsedLevels(0)

        LabelTwentySeven.Text = Category.LevelLabel & "" & ButtonCount & ""
        ArrangeCategoryButtons()
        MenuItemTwo.Text = ""

    End Sub

End Class
