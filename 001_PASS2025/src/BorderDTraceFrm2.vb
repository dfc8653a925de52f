' Partial form class that keeps one trace's settings, the fill and line-group objects to restore
' from, and the layout state of its controls. SetData places the frame and fill spin boxes
' according to the trace's orientation and position. HandlerComboBox_Init, FillDisplay and
' FrameDisplay subscribe handlers and fill lists only while PicksSwitch is False; with it True
' they just refresh values. GhostReset restores one settings member chosen by GhostLevel and then
' redraws through GenerateDisplay. The splitter handlers limit the splitter position, record it
' and put it back.
Partial Public Class BorderDTraceFrm2
    ''' <summary>
    ''' Gates first-time setup: when False, the init helpers add event handlers, so a second False
    ''' pass would subscribe the same handlers again. It also gates splitter clamping and is passed
    ''' on to ApplyBorderDTrace.
    ''' </summary>
    Private PicksSwitch As Boolean
    Friend _showBorder As Boolean
    Friend _traceName As String

    Friend _traceSettings As ChartModel.BorderDTraceType
    Friend _shapeIndex As Integer

    ''' <summary>
    ''' Saved fill that GhostReset copies back into DTFill or PlotFill through Clone, so the trace
    ''' member does not get this stored object itself.
    ''' </summary>
    Friend _fillSettings As ChartModel.FillStructure
    Friend _lineGroupSettings As ChartModel.LineGroupsStructure

    ''' <summary>
    ''' Chooses what GhostReset restores: 0 DTFill, 1 PlotFill, 2 DTFrame, 3 PlotFrame. Any other
    ''' value restores nothing but still redraws.
    ''' </summary>
    Private GhostLevel As Integer
    Private ViewDrawOn As Integer
    Private SplitterLastPosition As Integer
    ''' <summary>
    ''' Upper bound that SplitterMoved enforces on SplitterDistance.
    ''' </summary>
    Private SplitterMaxDistance As Integer

    ''' <summary>
    ''' VertHort chooses the pair of left offsets, and Position decides which box takes which one.
    ''' The two Position cases swap both the offsets and the tab indices between the boxes. Values
    ''' outside the listed cases leave both controls as they were.
    ''' </summary>
    Private Sub SetData()
        Select Case _traceSettings.VertHort
            Case 0
                Select Case _traceSettings.Position
                    Case 0
                        FrameSpinBox.Left = LayoutMetrics.ScaleValue(NumericConstants.ConstantHashValue(61), NumericConstants.ConstantHashValue(0))
                        FillSpinBox.Left = LayoutMetrics.ScaleValue(NumericConstants.ConstantHashValue(272), NumericConstants.ConstantHashValue(0))
                        FrameSpinBox.TabIndex = NumericConstants.ConstantHashValue(25)
                        FillSpinBox.TabIndex = NumericConstants.ConstantHashValue(4)
                    Case NumericConstants.ConstantHashValue(1)
                        FrameSpinBox.Left = LayoutMetrics.ScaleValue(NumericConstants.ConstantHashValue(272), NumericConstants.ConstantHashValue(0))
                        FillSpinBox.Left = LayoutMetrics.ScaleValue(NumericConstants.ConstantHashValue(61), NumericConstants.ConstantHashValue(0))
                        FrameSpinBox.TabIndex = NumericConstants.ConstantHashValue(4)
                        FillSpinBox.TabIndex = NumericConstants.ConstantHashValue(25)
                End Select
            Case NumericConstants.ConstantHashValue(1)
                Select Case _traceSettings.Position
                    Case 0
                        FrameSpinBox.Left = LayoutMetrics.ScaleValue(NumericConstants.ConstantHashValue(2397), NumericConstants.ConstantHashValue(0))
                        FillSpinBox.Left = LayoutMetrics.ScaleValue(NumericConstants.ConstantHashValue(304), NumericConstants.ConstantHashValue(0))
                        FrameSpinBox.TabIndex = NumericConstants.ConstantHashValue(25)
                        FillSpinBox.TabIndex = NumericConstants.ConstantHashValue(4)
                    Case NumericConstants.ConstantHashValue(1)
                        FrameSpinBox.Left = LayoutMetrics.ScaleValue(NumericConstants.ConstantHashValue(304), NumericConstants.ConstantHashValue(0))
                        FillSpinBox.Left = LayoutMetrics.ScaleValue(NumericConstants.ConstantHashValue(2397), NumericConstants.ConstantHashValue(0))
                        FrameSpinBox.TabIndex = NumericConstants.ConstantHashValue(4)
                        FillSpinBox.TabIndex = NumericConstants.ConstantHashValue(25)
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' The combo box is populated from FieldName and gets its handler only on the first pass. The
    ''' selected index is set on every call.
    ''' </summary>
    Private Sub HandlerComboBox_Init(ByRef ComboBoxNCToInit As GALVITRO2.ComboBoxNC, FieldName As String, Selected As Integer)
        If Not PicksSwitch Then
            AddHandler ComboBoxNCToInit.SelectedIndexChanged, AddressOf BorderDTraceFrm_ComboBox_SelectedIndexChanged
            WindowHelpers.PopulateComboBox(ComboBoxNCToInit, FieldName)
        End If
        ComboBoxNCToInit.SelectedIndex = Selected
    End Sub

    ''' <summary>
    ''' Redraws from the current _traceSettings, so call it after any change to them.
    ''' </summary>
    Private Sub GenerateDisplay()
        PlotStyleSetters.ApplyBorderDTrace(PicksSwitch, _shapeIndex, _traceSettings)
    End Sub

    ''' <summary>
    ''' Assigns a fresh Clone each time, so later edits to the trace member do not reach the saved
    ''' object. A later reset therefore starts again from the same saved state.
    ''' </summary>
    Public Sub GhostReset()

        Select Case GhostLevel
            Case 0
                _traceSettings.DTFill = CType(_fillSettings.Clone, ChartModel.FillStructure)
            Case 1
                _traceSettings.PlotFill = CType(_fillSettings.Clone, ChartModel.FillStructure)
            Case 2
                _traceSettings.DTFrame = CType(_lineGroupSettings.Clone, ChartModel.LineGroupsStructure)
            Case 3
                _traceSettings.PlotFrame = CType(_lineGroupSettings.Clone, ChartModel.LineGroupsStructure)
        End Select

        GenerateDisplay()
    End Sub

    ''' <summary>
    ''' Subscribes the same three handlers as FrameDisplay, in a different order, and then lets
    ''' ApplyFillPreset show FillStructure on the button.
    ''' </summary>
    Private Sub FillDisplay(ByRef SplitButtonToFill As GALVITRO2.SplitButton, ByRef FillStructure As ChartModel.FillStructure)
        If Not PicksSwitch Then
            AddHandler SplitButtonToFill.ButtonClicked, AddressOf BorderDTraceFrm_SplitButton_Colors_ButtonClicked
            AddHandler SplitButtonToFill.CustomButtonClicked, AddressOf BorderDTraceFrm_SplitButtonColors_CustomButtonClicked
            AddHandler SplitButtonToFill.GetWindowReady, AddressOf BorderDTraceFrm_SplitButton_Colors_GetWindowReady
        End If

        ChartRenderer.ApplyFillPreset(NumericConstants.ConstantHashValue(1), NumericConstants.ConstantHashValue(0), SplitButtonToFill, FillStructure)
    End Sub

    Private Sub FrameDisplay(ByRef SplitButtonToFill As GALVITRO2.SplitButton, ByRef LineGroupsStr As ChartModel.LineGroupsStructure)
        If Not PicksSwitch Then
            AddHandler SplitButtonToFill.GetWindowReady, AddressOf BorderDTraceFrm_SplitButton_Colors_GetWindowReady
            AddHandler SplitButtonToFill.ButtonClicked, AddressOf BorderDTraceFrm_SplitButton_Colors_ButtonClicked
            AddHandler SplitButtonToFill.CustomButtonClicked, AddressOf BorderDTraceFrm_SplitButtonColors_CustomButtonClicked
        End If

        ' Shows the line-group settings on the split button.
        ChartRenderer.ApplyLineGroupsPreset(NumericConstants.ConstantHashValue(0), SplitButtonToFill, LineGroupsStr)
    End Sub

    Private Sub MainSplitContainer_LostFocus(sender As Object, e As EventArgs)
        ' Puts the splitter back at the last position that SplitterMoved recorded.
        WindowHelpers.ApplySplitterDistance(SplitterLastPosition, MainSplitContainer)
    End Sub

    ''' <summary>
    ''' Runs only while PicksSwitch is True. Example: with a maximum of 200, a drag to 260 is set
    ''' back to 200, and 200 is recorded. While PicksSwitch is False, moves are not recorded, so
    ''' LostFocus goes back to the earlier position.
    ''' </summary>
    Private Sub MainSplitContainer_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles MainSplitContainer.SplitterMoved
        If PicksSwitch Then
            If MainSplitContainer.SplitterDistance > SplitterMaxDistance Then
                MainSplitContainer.SplitterDistance = SplitterMaxDistance
            End If
            SplitterLastPosition = MainSplitContainer.SplitterDistance
            WindowHelpers.ApplySplitterDistance(SplitterLastPosition, MainSplitContainer)
        End If
    End Sub
End Class
