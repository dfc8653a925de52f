Imports PASS_2025

''' <summary>
''' The report window's zoom buttons step the zoom through ZoomIn and
''' ZoomOut within the track bar's bounds, and its title-bar close hides the window, so the Window
''' menu shows it again.
''' </summary>
Public Class RestWindowsTests

    Private Shared Function OpenReportWindow() As OutputFrm
        ProgramUnderTest.StartBehindTheGate()
        ProgramStart.CreateWindows()
        MenuBinder.ShowFirstOutput()
        Application.DoEvents()
        Return GlobalState.OutputForm
    End Function

    <Fact>
    Public Sub ReportZoomButtonsStepTheZoomAndTheCloseHidesTheWindow()
        Dim frm As OutputFrm = OpenReportWindow()
        Try
            frm.UpdateZoomControls(100)
            Threading.Thread.Sleep(80)
            frm.ZoomInButton.PerformClick()
            ' Track bar 400 + 10 = 410 is zoom 100 + 10 / 12, rounded 101 (track bar 412).
            Assert.Equal(101, frm.textControl1.ZoomFactor)
            Assert.Equal(412, frm.ZoomTrackBar.Value)
            Threading.Thread.Sleep(80)
            frm.ZoomOutButton.PerformClick()
            Assert.Equal(100, frm.textControl1.ZoomFactor)
            ' At the largest zoom (200, track bar 1600) zooming in changes nothing.
            frm.UpdateZoomControls(200)
            Threading.Thread.Sleep(80)
            frm.ZoomInButton.PerformClick()
            Assert.Equal(200, frm.textControl1.ZoomFactor)

            frm.Close()
            Application.DoEvents()
            Assert.False(frm.IsDisposed)
            Assert.False(frm.Visible)
            MenuBinder.ShowFirstOutput()
            Assert.True(frm.Visible)
        Finally
            frm.Dispose()
            GlobalState.DocumentView.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Procedure 298's screen lays a block out through LayoutPanelA with a margin (LeftEdge2): its
    ''' rows start there, so their labels (BuildPanelRow puts them an indent further left) lie
    ''' inside the panel.
    ''' </summary>
    <Fact>
    Public Sub LayoutPanelAMarginPlacesTheRowsLabels()
        ProgramUnderTest.StartBehindTheGate()
        GlobalState.Settings.SuppressShow = True
        FormNavigator.OpenPanelForm(298)
        Dim form As PanelFrm = GlobalState.PanelForms(298)
        Try
            Dim checkedRows As Integer = 0
            For index As Integer = 1 To form.NumFields
                With form.PanelObjects(index)
                    If .ControlType Is Nothing OrElse .LeftEdge2 <= 0 Then Continue For
                    Assert.Equal(.LeftEdge2, .LeftEdge)
                    If form.Label1(index) Is Nothing Then Continue For
                    Assert.Equal(.LeftEdge2 - ConstantTable2.ConstantHashValue(4), form.Label1(index).Left)
                    Assert.True(form.Label1(index).Left >= 0)
                    checkedRows += 1
                End With
            Next
            Assert.True(checkedRows > 0)
        Finally
            form.Dispose()
        End Try
    End Sub

End Class
