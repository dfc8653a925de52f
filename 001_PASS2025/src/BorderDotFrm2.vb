''' <summary>
''' Backs a border-dot plot settings window. It keeps the plot being edited in _dotPlot, alongside
''' saved line-group and fill settings. It arranges the offset and angle spin boxes by orientation
''' and position, and connects combo boxes and split buttons to shared handlers. GhostReset restores
''' the part chosen by _stage and then reapplies the whole plot through ResetForm. The splitter
''' handler stores MainSplit's distance in positionbefore so RepositionLegend can apply it again
''' later.
''' </summary>
Public Class BorderDotFrm2
    'Environment
    Private _3DGraph As Boolean
    Friend _hasChanges As Boolean
    Friend _statusText As String
    Friend _dotPlot As ChartModel.BorderDotPlotType
    Friend _fillSettings As ChartModel.FillStructure
    Friend _lineGroups As ChartModel.LineGroupsStructure
    Private yAxisNumber As Integer
    Friend _selection As Integer
    Friend _stage As Integer
    Private positionbefore As Integer
    Private _spare As Integer
    '
    Private Sub BorderDotHorizFrames()
        ' VertHort 0 and 1 choose the pair of Left values, and Position 0 and 1 decide which box
        ' takes which Left and which gets tab stop 4 rather than 25, so the two boxes trade places
        ' and tab order. Any other value of either field leaves both boxes as they are.
        If _dotPlot.VertHort = 0 Then
            If _dotPlot.Position = 0 Then
                OffsetSpinBox.Left = 271
                AngleSpinBox.Left = 292
                OffsetSpinBox.TabIndex = 25
                AngleSpinBox.TabIndex = 4
            ElseIf _dotPlot.Position = 1 Then
                OffsetSpinBox.Left = 292
                AngleSpinBox.Left = 271
                OffsetSpinBox.TabIndex = 4
                AngleSpinBox.TabIndex = 25
            End If
        ElseIf _dotPlot.VertHort = 1 Then

            If _dotPlot.Position = 0 Then
                OffsetSpinBox.Left = 2397
                AngleSpinBox.Left = 268
                OffsetSpinBox.TabIndex = 25
                AngleSpinBox.TabIndex = 4
            ElseIf _dotPlot.Position = 1 Then
                OffsetSpinBox.Left = 268
                AngleSpinBox.Left = 2397
                OffsetSpinBox.TabIndex = 4
                AngleSpinBox.TabIndex = 25
            End If
        End If
    End Sub
    '
    Public Sub GhostReset()
        'Ghosting Reset
        Select Case _stage
            ' Stage 1 puts a clone of _lineGroups back as the frame, and stage 3 puts a clone of
            ' _fillSettings back as the dot fill. Other stages restore nothing but still refresh
            ' the form.
            Case 1
                _dotPlot.Frame = _lineGroups.Clone
            Case 3
                _dotPlot.DotFill = _fillSettings.Clone
            Case Else

        End Select
        ResetForm()
    End Sub
    '
    Private Sub ResetForm()
        PlotStyleSetters.ApplyBorderDotPlot(_3DGraph, _selection, _dotPlot)
    End Sub
    '
    Private Sub XaxisTextBoxCtl(ByRef scomb1 As GALVITRO2.ComboBoxNC, ByVal items As String, ByVal selected As Integer)
        ' The handler is attached and the list filled only outside 3D mode, while the selection is
        ' set in every case.
        If _3DGraph = False Then
            AddHandler scomb1.SelectedIndexChanged, AddressOf ComboBoxNC9_SelectedIndexChanged
            WindowHelpers.PopulateComboBox(scomb1, items)
        End If
        scomb1.SelectedIndex = selected
    End Sub
    '
    Private Sub FillPatt(ByRef splitButton As GALVITRO2.SplitButton, ByRef fill As ChartModel.FillStructure)
        If _3DGraph = False Then
            AddHandler splitButton.ButtonClicked, AddressOf SplitButton2_ButtonClicked
            AddHandler splitButton.CustomButtonClicked, AddressOf BorderDotFrm_CustomButtonClicked
            AddHandler splitButton.GetWindowReady, AddressOf BorderDotFrm_GetWindowReady
        End If
        ChartRenderer.ApplyFillPreset(1, 0, splitButton, fill)
    End Sub
    '
    Private Sub GridLinesPatt(ByRef splitButton As GALVITRO2.SplitButton, ByRef linestruc As ChartModel.LineGroupsStructure)
        If _3DGraph = False Then
            AddHandler splitButton.GetWindowReady, AddressOf BorderDotFrm_GetWindowReady
            AddHandler splitButton.ButtonClicked, AddressOf SplitButton2_ButtonClicked
            AddHandler splitButton.CustomButtonClicked, AddressOf BorderDotFrm_CustomButtonClicked
        End If
        ChartRenderer.ApplyLineGroupsPreset(0, splitButton, linestruc)
    End Sub
    '
    Private Sub RepositionLegend(sender As Object, e As EventArgs)
        ' Applies the distance last stored by MainSplit_SplitterMoved, which stays at the Integer
        ' default of 0 until a move is recorded.
        WindowHelpers.ApplySplitterDistance(positionbefore, MainSplit)
    End Sub
    '
    Private Sub MainSplit_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles MainSplit.SplitterMoved
        If _3DGraph Then
            ' For example, with yAxisNumber at 200, a drag to 250 is set back to 200, and 200 is
            ' stored. Outside 3D mode, moves are neither clamped nor stored.
            If MainSplit.SplitterDistance > yAxisNumber Then
                MainSplit.SplitterDistance = yAxisNumber
            End If
            positionbefore = MainSplit.SplitterDistance
            WindowHelpers.ApplySplitterDistance(positionbefore, MainSplit)
        End If
    End Sub
End Class
