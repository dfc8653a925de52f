Imports GALVITRO

''' <summary>
''' The members of the 3D surface window that its other pieces call but no piece wrote: the
''' handlers the control set-up helpers and SetupPanelsAndMouse attach, the splitter placement,
''' the view reset and the copy of the chart's view angles into the plot settings. A changed value
''' redraws SurfaceChart; nothing reacts while the window fills its own controls (_initializing).
''' </summary>
Partial Public Class SurfacePlot3DFrm

    Private Sub SettingChanged()
        If _initializing Then Exit Sub
        SurfaceChart.Refresh()
    End Sub

    ''' <summary>A spin box value (SetSpinDoubleValue, SetSpinIntValue).</summary>
    Private Sub wvw(ByVal sender As Object, ByVal e As EventArgs)
        SettingChanged()
    End Sub

    ''' <summary>A style button (WireButtonClick).</summary>
    Private Sub wvs(ByVal sender As Object, ByVal e As EventArgs)
        SettingChanged()
    End Sub

    ''' <summary>A combo box's text, on Leave and on a new value (SetComboItem).</summary>
    Private Sub wvt(ByVal sender As Object, ByVal e As EventArgs)
        SettingChanged()
    End Sub

    ''' <summary>A combo box's selected row (SetComboSelectedIndex).</summary>
    Private Sub wvz(ByVal sender As Object, ByVal e As EventArgs)
        SettingChanged()
    End Sub

    ''' <summary>A text box (SetTextBoxText).</summary>
    Private Sub wvv(ByVal sender As Object, ByVal e As EventArgs)
        SettingChanged()
    End Sub

    ''' <summary>A fill chosen from a fill button's drop-down window (ApplyFillFormat).</summary>
    Private Sub wwj(ByVal sender As Object, ByVal e As EventArgs)
        PlotDialogSupport.DrawChosenSegment(sender)
        SettingChanged()
    End Sub

    ''' <summary>The fill button's own-colour entry.</summary>
    Private Sub wwk(ByVal sender As Object, ByVal e As EventArgs)
        If PlotDialogSupport.PickCustomColor(sender, Me) Then SettingChanged()
    End Sub

    ''' <summary>A gradient chosen from a gradient button's drop-down window (ApplyGradientFormat).</summary>
    Private Sub wwm(ByVal sender As Object, ByVal e As EventArgs)
        PlotDialogSupport.DrawChosenSegment(sender)
        SettingChanged()
    End Sub

    ''' <summary>The gradient button's own-colour entry.</summary>
    Private Sub wwo(ByVal sender As Object, ByVal e As EventArgs)
        If PlotDialogSupport.PickCustomColor(sender, Me) Then SettingChanged()
    End Sub

    ''' <summary>A symbol chosen from a symbol button's drop-down window (ApplySymbolFormat).</summary>
    Private Sub wwp(ByVal sender As Object, ByVal e As EventArgs)
        PlotDialogSupport.DrawChosenSegment(sender)
        SettingChanged()
    End Sub

    ''' <summary>The symbol button's own-colour entry.</summary>
    Private Sub wwq(ByVal sender As Object, ByVal e As EventArgs)
        If PlotDialogSupport.PickCustomColor(sender, Me) Then SettingChanged()
    End Sub

    ''' <summary>
    ''' One of the orange page buttons of PlotPanel (SetupPanelsAndMouse attaches it to each): its
    ''' page of OptionsTabs is shown.
    ''' </summary>
    Private Sub wxy(ByVal sender As Object, ByVal e As MouseEventArgs)
        PlotOptionPages.ShowPage(PlotPanel, OptionsTabs, TryCast(sender, Control))
    End Sub

    ''' <summary>Puts the splitter back at the stored distance (HandleSplitResize).</summary>
    Private Sub wxv(ByVal distance As Integer, ByVal splitter As SplitContainer)
        WindowHelpers.SetSplitterDistance(distance, splitter)
    End Sub

    ''' <summary>
    ''' The view reset (the reset key of ViewControl): the 3D layout goes back to its default
    ''' angles and the chart is drawn with them.
    ''' </summary>
    Private Sub ToolStripButton_ResetView_Click(ByVal sender As Object, ByVal e As MouseEventArgs)
        ScatterPlot.Layout3D.ApplyLayoutDefaults(True)
        If SurfaceChart.Charts.Count > 0 Then
            With SurfaceChart.Charts(0)
                .Rotation = CSng(ScatterPlot.Layout3D.Rotation)
                .Elevation = CSng(ScatterPlot.Layout3D.Elevation)
            End With
        End If
        SurfaceChart.Refresh()
    End Sub

    ''' <summary>
    ''' While the chart is turned with the mouse (HandleMouseDown), its current rotation and
    ''' elevation are kept in the plot's 3D layout, so the settings and a saved plot show the view
    ''' on screen.
    ''' </summary>
    Private Sub UpdateOrientationControls()
        If SurfaceChart.Charts.Count = 0 Then Exit Sub
        With SurfaceChart.Charts(0)
            ScatterPlot.Layout3D.Rotation = .Rotation
            ScatterPlot.Layout3D.Elevation = .Elevation
        End With
    End Sub

    ''' <summary>
    ''' The input a caller hands to the window before ShowDialog (settings, their text and the
    ''' data) and reads back afterwards; a field, so the caller can write its members in place.
    ''' </summary>
    Friend PlotInput As ScatterPlot3DConverter.ScatterPlot3DInType

    ''' <summary>True when the window was closed without taking its settings.</summary>
    Friend Cancelled As Boolean

    ''' <summary>1 while the 3-D settings window has the chart rebuilt (MetaDisplay3DFrm), else 0.</summary>
    Friend UpdateMode As Integer

    ''' <summary>Builds the plot again from its input and settings into ChartControl.</summary>
    Friend Sub RebuildChart()
        ScatterPlot3DConverter.BuildPlot(PlotInput, ScatterPlot, ChartControl)
    End Sub

End Class
