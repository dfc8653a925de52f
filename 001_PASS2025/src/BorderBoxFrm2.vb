' Holds the edit state of a border-box plot style form and restores or reapplies it. GhostReset
' writes a saved fill, line-group or colour value back into _plotType, choosing the member by
' _editIndex, and FillTheForm then pushes _plotType to the plot at _plotIndex through
' PlotStyleSetters. The combo and split-button helpers attach event handlers only while _isLoading
' is False, but always apply the given value to the control. ReevaluatePlotControls rearranges the
' Max and Mode spin boxes by orientation, and the splitter handlers keep MainSplit's distance at
' or below _maxSplitterDistance.
Partial Public Class BorderBoxFrm2

#Region "General Form Declarations"

    Dim _isLoading As Boolean  'Loading form.
    Friend _isReady As Boolean
    Friend _caption As String
    Friend _plotType As ChartModel.BorderBoxPlotType
    Friend _plotIndex As Integer
    Friend _fillSettings As ChartModel.FillStructure
    Friend _lineGroupSettings As ChartModel.LineGroupsStructure
    Friend _outColor As Integer
    ''' <summary>
    ''' _editIndex picks what GhostReset restores: 0 and 6 use _fillSettings, 1, 2, 3 and 7 use
    ''' _lineGroupSettings, and 4 and 5 use _outColor.
    ''' </summary>
    Private _editIndex, _auxValue, _splitterDistance, _maxSplitterDistance As Integer

#End Region    'Done with Form Globals =========================================

#Region "Form Load and Closing"

    Public Sub GhostReset()  'CancelButton_Click
        ' Saved structures are assigned through Clone rather than as the saved fields themselves.
        ' An _editIndex outside 0 to 7 changes nothing, yet FillTheForm still runs and reapplies
        ' the current _plotType.
        Select Case _editIndex
            Case 0 : _plotType.BoxFill = CType(_fillSettings.Clone, ChartModel.FillStructure)
            Case 1 : _plotType.BoxFrame = CType(_lineGroupSettings.Clone, ChartModel.LineGroupsStructure)
            Case 2 : _plotType.Fence = CType(_lineGroupSettings.Clone, ChartModel.LineGroupsStructure)
            Case 3 : _plotType.Median = CType(_lineGroupSettings.Clone, ChartModel.LineGroupsStructure)
            Case 4 : _plotType.OutColor = _outColor
            Case 5 : _plotType.OutColorSev = _outColor
            Case 6 : _plotType.PlotFill = CType(_fillSettings.Clone, ChartModel.FillStructure)
            Case 7 : _plotType.PlotFrame = CType(_lineGroupSettings.Clone, ChartModel.LineGroupsStructure)
        End Select
        FillTheForm()

    End Sub

    Private Sub FillTheForm()
        PlotStyleSetters.ApplyBorderBoxPlot(_isLoading, _plotIndex, _plotType)

    End Sub

#End Region '===================================================================

#Region "Screen Size and Layout"

    Private Sub ReevaluatePlotControls()
        ' The two branches exchange the tab indices of MaxSpinBox and ModeSpinBox and give each a
        ' different scaled Left offset, so their tab order follows VertHort. A VertHort matching
        ' neither case leaves both controls untouched.
        Select Case _plotType.VertHort
            Case 0
                MaxSpinBox.Left = MeasureHelper.ScaleValue(ConstantTable2.GetValue(636), ConstantTable2.GetValue(0))
                MaxSpinBox.TabIndex = ConstantTable2.GetValue(25)
                ModeSpinBox.TabIndex = ConstantTable2.GetValue(4)
                ModeSpinBox.Left = MeasureHelper.ScaleValue(ConstantTable2.GetValue(272), ConstantTable2.GetValue(0))

            Case ConstantTable2.GetValue(1)
                MaxSpinBox.Left = MeasureHelper.ScaleValue(ConstantTable2.GetValue(294), ConstantTable2.GetValue(0))
                ModeSpinBox.Left = MeasureHelper.ScaleValue(ConstantTable2.GetValue(614), ConstantTable2.GetValue(0))
                ModeSpinBox.TabIndex = ConstantTable2.GetValue(25)
                MaxSpinBox.TabIndex = ConstantTable2.GetValue(4)
        End Select

    End Sub

#End Region '====================================================================

#Region "Events"

    Private Sub FillComboBox(ByRef combo As GALVITRO2.ComboBoxNC, ByVal items As String, ByVal index As Integer)
        ' While loading, no handler is added and no items are loaded, but SelectedIndex is still
        ' set below.
        If Not _isLoading Then
            AddHandler combo.SelectedIndexChanged, AddressOf OnComboSelectedIndexChanged
            WindowHelpers.PopulateComboBox(combo, items)
        End If
        combo.SelectedIndex = index

    End Sub

    Private Sub AttachFillButton(ByRef button As GALVITRO2.SplitButton, ByRef fill As ChartModel.FillStructure)
        ' The preset at the end of this method is applied whether or not the handlers were
        ' attached.
        If Not _isLoading Then
            AddHandler button.CustomButtonClicked, AddressOf OnCustomButtonClicked
            AddHandler button.ButtonClicked, AddressOf OnButtonClicked
            AddHandler button.GetWindowReady, AddressOf OnGetWindowReady
        End If
        ChartRenderer.ApplyFillPreset(ConstantTable2.GetValue(1), ConstantTable2.GetValue(0), button, fill)
    End Sub

    Private Sub AttachLineButton(ByRef button As GALVITRO2.SplitButton, ByRef lines As ChartModel.LineGroupsStructure)
        If Not _isLoading Then
            AddHandler button.GetWindowReady, AddressOf OnGetWindowReady
            AddHandler button.ButtonClicked, AddressOf OnButtonClicked
            AddHandler button.CustomButtonClicked, AddressOf OnCustomButtonClicked
        End If
        ChartRenderer.ApplyLineGroupsPreset(ConstantTable2.GetValue(0), button, lines)

    End Sub

#End Region '===================================================================================

#Region "Form Button Events"

    Private Sub AttachImageButton(ByRef button As GALVITRO2.SplitButton, ByRef index As Integer)
        If Not _isLoading Then
            AddHandler button.CustomButtonClicked, AddressOf OnCustomButtonClicked
            AddHandler button.ButtonClicked, AddressOf OnButtonClicked
            AddHandler button.GetWindowReady, AddressOf OnGetWindowReady
        End If
        ' As in the other Attach helpers, the image is applied on every call, loading or not.
        ButtonImages.ApplyImage(ConstantTable2.GetValue(0), button, index)

    End Sub

    Private Sub ResetSplitter(ByVal sender As Object, ByVal e As EventArgs)

        ' Reapplies the distance last stored by MainSplit_SplitterMoved.
        WindowHelpers.ApplySplitterDistance(_splitterDistance, MainSplit)

    End Sub

#End Region '====================================================================================

    Private Sub MainSplit_SplitterMoved(ByVal sender As Object, ByVal e As SplitterEventArgs) Handles MainSplit.SplitterMoved

        ' Skipping during loading means splitter moves made while the form is being built neither
        ' clamp nor overwrite the stored distance.
        If _isLoading Then
            Return
        End If

        ' For example, with _maxSplitterDistance 300, a drag to 350 is set back to 300 and 300 is
        ' stored; a drag to 250 is stored unchanged.
        If MainSplit.SplitterDistance > _maxSplitterDistance Then MainSplit.SplitterDistance = _maxSplitterDistance
        _splitterDistance = MainSplit.SplitterDistance
        WindowHelpers.ApplySplitterDistance(_splitterDistance, MainSplit)
    End Sub

End Class
