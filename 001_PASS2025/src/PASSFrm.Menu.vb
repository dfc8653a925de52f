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
