''' <summary>
''' The main window's Options button and its exit question: the button the designer declares
''' (OptionsButton, handled by OpenOptionsDialog) sits with the home-help and close buttons, and
''' closing the window (File > Exit PASS, the Close PASS button, the close box) asks ExitWindowFrm.
''' </summary>
Partial Public Class PASSFrm

    Private Sub CreateOptionsButton(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        OptionsButton = New GALVITRO2.ButtonOrange With {.Name = "Button_HomeOptions",
            .Dock = DockStyle.Right, .FlatStyle = FlatStyle.Flat, .Font = OkButton.Font, .ForeColor = OkButton.ForeColor,
            .Width = OkButton.Width, .TabStop = False, .BackColor = Color.Transparent}
        OptionsButton.FlatAppearance.BorderSize = 0
        BackPanel.Controls.Add(OptionsButton)
    End Sub

    ''' <summary>
    ''' The Help and Training Module links that the About window already opens: the manual, contact
    ''' and purchase topics, the change-log topic (patch notes), the update check, and the web site
    ''' (a hidden address, handed to the code's opener as it is).
    ''' </summary>
    Private Sub WireHelpLinks(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        AddHandler Menu_Tools_Run.Click, AddressOf OpenHelpTopic
        AddHandler Menu_Help_MoreHelp_References.Click, Sub() MenuActions.OpenTopic(NumericConstants.ConstantHashValue(8))
        AddHandler Menu_Alpha_Settings.Click, Sub() MenuActions.OpenTopic(NumericConstants.ConstantHashValue(8))
        AddHandler Menu_Help_Support.Click, Sub() MenuActions.OpenTopic(NumericConstants.ConstantHashValue(1))
        AddHandler Menu_Help_PurchaseInfo.Click, Sub() MenuActions.OpenTopic(NumericConstants.ConstantHashValue(12))
        AddHandler Menu_Alpha_PurchaseInfo.Click, Sub() MenuActions.OpenTopic(NumericConstants.ConstantHashValue(12))
        AddHandler Menu_Help_Updates.Click, Sub() FormRegistry.AppState.LicenseService.CheckForUpdates()
        AddHandler Menu_Tools_Reset.Click, Sub() WindowNative.StartProcess(StringTable.GetString(3433701), "")
    End Sub

    ''' <summary>
    ''' View: Ribbon Toolbar shows or hides the ribbon toolbar panel (hidden at start, as its own
    ''' hide button leaves it), Status Bar the command-line status strip.
    ''' </summary>
    Private Sub WireViewItems(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        OpenMenuItem.Checked = MainPanel.Visible
        NewMenuItem.Checked = BottomStatusStrip.Visible
        AddHandler OpenMenuItem.Click, Sub() MainPanel.Visible = Not MainPanel.Visible
        AddHandler OrangeActionButton.Click, Sub() MainPanel.Visible = False
        AddHandler MainPanel.VisibleChanged, Sub() OpenMenuItem.Checked = MainPanel.Visible
        AddHandler NewMenuItem.Click, Sub()
                                          BottomStatusStrip.Visible = Not NewMenuItem.Checked
                                          NewMenuItem.Checked = Not NewMenuItem.Checked
                                      End Sub
    End Sub

    ''' <summary>
    ''' Window: Recent Commands shows the navigator's Recent mode, chosen in the mode combo; "Output saved from command" i brings up the saved output window of
    ''' GlobalState.OutputForms(i) (a formType-2 report window, whose closing clears its slot), and
    ''' is enabled only while that slot holds one; the command bar's Window List button does what
    ''' the menu item of that name does.
    ''' </summary>
    Private Sub WireWindowItems(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        AddHandler Menu_Window_Recent.Click, Sub()
                                                 ' The mode combo's item of that name shows it (its change fills the tree).
                                                 Dim recent As Integer = ModeComboBox.Items.IndexOf("Recent Commands")
                                                 If ModeComboBox.SelectedIndex = recent Then FillListBoxfromNode(Enums._OutLineTop.Recent) Else ModeComboBox.SelectedIndex = recent
                                             End Sub
        AddHandler ButtonOne.Click, Sub() Menu_Window_Output.PerformClick()
        Dim saved() As ToolStripMenuItem = {Menu_Window_OutputSaved1, Menu_Window_OutputSaved2, Menu_Window_OutputSaved3, Menu_Window_OutputSaved4, Menu_Window_OutputSaved5}
        For i As Integer = 1 To saved.Length
            Dim slot As Integer = i
            AddHandler saved(i - 1).Click, Sub() If SavedOutput(slot) IsNot Nothing Then SavedOutput(slot).ShowOutputFrm()
        Next
        AddHandler TopMenuItemSecond.DropDownOpening, Sub()
                                                          For i As Integer = 1 To saved.Length
                                                              saved(i - 1).Enabled = SavedOutput(i) IsNot Nothing
                                                          Next
                                                      End Sub
    End Sub

    ''' <summary>The saved output window of slot i (1 to 5), or Nothing when the slot is empty or its window closed.</summary>
    Private Shared Function SavedOutput(ByVal slot As Integer) As OutputFrm
        If GlobalState.OutputForms Is Nothing OrElse slot > GlobalState.OutputForms.GetUpperBound(0) Then Return Nothing
        Dim window As OutputFrm = GlobalState.OutputForms(slot)
        If window Is Nothing OrElse window.IsDisposed Then Return Nothing
        Return window
    End Function

    ''' <summary>
    ''' View > Zoom: 100 %, 150 % and 200 % are the entries 0, 2 and 4 of the zoom list
    ''' (LayoutMetrics.GetScale), which become the program zoom as the options' zoom does
    ''' (GlobalState.ZoomIndex, LayoutMetrics.ApplyWindowSettings): windows laid out afterwards use
    ''' it. The list has no entry below 100 %, so 50 % and 75 % are left without a routine. The
    ''' entry in use is ticked when the menu opens.
    ''' </summary>
    Private Sub WireZoomItems(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim entries As New Dictionary(Of ToolStripMenuItem, Integer) From {{ExtraMenuItemThree, 0}, {ExtraMenuItemFour, 2}, {ExtraMenuItemFive, 4}}
        For Each pair As KeyValuePair(Of ToolStripMenuItem, Integer) In entries
            Dim entry As Integer = pair.Value
            AddHandler pair.Key.Click, Sub() LayoutMetrics.ApplyZoomEntry(entry)
        Next
        AddHandler Menu_View.DropDownOpening, Sub()
                                                  For Each pair As KeyValuePair(Of ToolStripMenuItem, Integer) In entries
                                                      pair.Key.Checked = (pair.Value = GlobalState.ZoomIndex)
                                                  Next
                                              End Sub
    End Sub

    ''' <summary>
    ''' ExitWindowFrm's answers: Cancel (0) keeps the program open; No (1) closes the procedure
    ''' windows without writing their output line and default settings (GlobalState.ClosingState
    ''' 1, the state their closing code skips the writing in); Yes (2) closes them with the writing.
    ''' "Don't ask again" (or the option unticked) leaves the question out and closes as Yes.
    ''' </summary>
    Private Sub ConfirmExit(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        GlobalState.ClosingState = 0
        If GlobalState.Settings.ConfirmExit Then
            Using question As New ExitWindowFrm
                question.ShowDialog(Me)
                If question._result = NumericConstants.IntValue(0) Then
                    e.Cancel = True
                    Return
                End If
                If question.DontAskAgain Then GlobalState.Settings.ConfirmExit = False
                If question._result = NumericConstants.IntValue(1) Then GlobalState.ClosingState = 1
            End Using
        End If
        If GlobalState.ProcForms Is Nothing Then Return
        For Each procedure As PanelFrm In GlobalState.ProcForms.Where(Function(f) f IsNot Nothing).ToList()
            procedure.Close()
        Next
    End Sub

End Class
