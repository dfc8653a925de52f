''' <summary>
''' The navigator's drop-down buttons, search box and mode combo, wired when the main window
''' loads: Recent, Current and Favorites show the lists MenuActions fills and open the picked
''' procedure through MenuActions' handlers; the search box (which the Find button reads) runs
''' Find on Enter; the mode combo switches the tree's mode.
''' </summary>
Partial Public Class PASSFrm

    Private Sub WireNavigator(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        AddHandler RecentButton.GetWindowReady, AddressOf RefreshProcedureLists
        AddHandler CurrentButton.GetWindowReady, AddressOf RefreshProcedureLists
        AddHandler FavoritesButton.GetWindowReady, AddressOf RefreshProcedureLists
        AddHandler RecentButton.ButtonClicked, AddressOf MenuActions.SelectRecentItem
        AddHandler CurrentButton.ButtonClicked, AddressOf MenuActions.OnCurrentsDropDownChanged
        AddHandler FavoritesButton.ButtonClicked, AddressOf MenuActions.SelectFavoriteItem
        AddHandler FavoritesButton.CustomButtonClicked, AddressOf MenuActions.SelectFavoriteItem
        InputTextBox.Visible = True
        AddHandler InputTextBox.KeyDown, AddressOf InputTextBox_KeyDown
        ' The modes the combo lacks, under the names the code gives them.
        ModeComboBox.Items.Add(Enums._OutLineTop.AllProcedures.ToString())
        ModeComboBox.Items.Add(Enums._OutLineTop.Search.ToString())
        ' The tree opens in the All procedures mode (PASSFrm_Load), which the combo shows.
        ModeComboBox.SelectedItem = Enums._OutLineTop.AllProcedures.ToString()
        AddHandler ModeComboBox.SelectedIndexChanged, AddressOf ModeComboBox_SelectedIndexChanged
        ' The category window's "Recent Commands" button shows what the combo's item of that name shows.
        AddHandler OpenButton.Click, Sub() FillListBoxfromNode(Enums._OutLineTop.Recent)
        PlaceNavigatorControls()
    End Sub

    ''' <summary>
    ''' The designer gives the command bar's separator, Window List, Gallery and Favorites, the
    ''' category strip's buttons and the header's Find group positions of a far wider layout
    ''' (literal x up to 4562), which put them outside the window. They keep their designer order
    ''' and sizes, right-aligned: the command bar from Recent to Favorites ends at the bar's right
    ''' edge with the search box before it, the category strip's buttons end at the strip's right
    ''' edge, and the Find label, mode combo and Find button end at the header's right edge. All are
    ''' anchored right, so they follow the window's width from there.
    ''' </summary>
    Private Sub PlaceNavigatorControls()
        Const Gap As Integer = 2
        Dim x As Integer = PanelOne.ClientSize.Width - PanelOne.Padding.Right
        For Each item As Control In New Control() {FavoritesButton, ButtonTwo, ButtonOne, ContentPanel, CurrentButton, RecentButton}
            x -= item.Width + Gap
            item.Left = x
        Next
        InputTextBox.Left = x - InputTextBox.Width - Gap
        ' The combo ends before the Find button that the designer puts to its right.
        ModeComboBox.Width = StatusPanel2.Left - ModeComboBox.Left - Gap
        FooterPanel2.Left = HeaderPanel.ClientSize.Width - StatusPanel2.Right - HeaderPanel.Padding.Left
        ' The category strip under the header: Expand, Collapse, Scroll Left and Scroll Right in the
        ' order the designer adds them, ending at the strip's right edge.
        x = DetailPanel.ClientSize.Width - DetailPanel.Padding.Right
        For Each item As Control In New Control() {CloseButton, PrintButton, SettingsButton, ExportButton}
            x -= item.Width + Gap
            item.Left = x
        Next
    End Sub

    ''' <summary>Fills RecentList, CurrentsList and FavoritesList (and their buttons) from their records.</summary>
    Private Sub RefreshProcedureLists(ByVal sender As Object, ByVal e As EventArgs)
        MenuActions.FillProcedureList(RecentList, RecentButton, GlobalState.Session.Usage.RecentProcedures())
        MenuActions.FillProcedureList(CurrentsList, CurrentButton, MenuActions.CurrentProcedures())
        MenuActions.FillProcedureList(FavoritesList, FavoritesButton, MenuActions.FavoriteProcedures())
    End Sub

    ''' <summary>Enter in the search box runs Find.</summary>
    Private Sub InputTextBox_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            ShowSearchResults()
        End If
    End Sub

    ''' <summary>
    ''' The mode combo: "Recent Commands" and "Favorites" (its designer items) and the mode names
    ''' Load adds fill the tree in that mode.
    ''' </summary>
    Private Sub ModeComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim text As String = CStr(ModeComboBox.SelectedItem)
        Dim mode As Enums._OutLineTop
        If text = "Recent Commands" Then
            mode = Enums._OutLineTop.Recent
        ElseIf Not [Enum].TryParse(text, mode) Then
            Return
        End If
        FillListBoxfromNode(mode)
    End Sub

End Class
