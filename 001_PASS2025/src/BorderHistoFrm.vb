' The form edits one border histogram's settings, kept in _borderHistory, and sends each edit
' through ApplyChanges to PlotDrawingHelpers together with _borderIndex and initialLoadComplete.
' The setup helpers attach event handlers and fill combo lists only while initialLoadComplete is
' False, so calling them again after load only resets values. The splitter handler caps
' MainSplitContainer's distance at labelToSpinboxOrig and stores the result in leftLabelOrig,
' which RestoreSplitter later reapplies.
Imports System.ComponentModel
Imports GALVITRO

Partial Public Class BorderHistoFrm
#Region "Declarations"
    ''' <summary>
    ''' While False, setup helpers attach handlers and the splitter handler ignores moves; once
    ''' True, both paths change behaviour.
    ''' </summary>
    Dim initialLoadComplete As Boolean
    Friend _hasChanges As Boolean
    Friend _historyTitle As String
    Friend _borderHistory As ChartModel.BorderHistoType
    Friend _borderIndex As Integer
    Friend _fill As ChartModel.FillStructure
    Friend _lineGroups As ChartModel.LineGroupsStructure
    Dim symb As ChartModel.SymbolGroupsStructure
    Dim resizeStartWidthSpinbox As Integer
    Dim resizeOrigWidthSpinbox As Integer
    Dim leftLabelOrig As Integer
    Dim labelToSpinboxOrig As Integer
#End Region
#Region "Subs/Functions"

    ''' <summary>
    ''' Every edit funnels through here; the load flag is passed along, so any different handling
    ''' before load finishes is decided by the helper.
    ''' </summary>
    Private Sub ApplyChanges()
        PlotDrawingHelpers.ApplyBorderHistoSettings(initialLoadComplete, _borderIndex, _borderHistory)

    End Sub
    ''' <summary>
    ''' For each VertHort value, Position 1 mirrors Position 0 by swapping both Left and TabIndex
    ''' between RightSpinBox and LeftSpinBox. A VertHort or Position outside 0 and 1 leaves both
    ''' controls as they were.
    ''' </summary>
    Private Sub VisibleHideStatEditUnits()
        Select Case _borderHistory.VertHort
            Case 0
                Select Case _borderHistory.Position
                    Case 0
                        RightSpinBox.Left = LayoutMetrics.ScaleValue(NumericConstants.GetValue(271), NumericConstants.GetValue(0))
                        LeftSpinBox.Left = LayoutMetrics.ScaleValue(NumericConstants.GetValue(268), NumericConstants.GetValue(0))
                        RightSpinBox.TabIndex = NumericConstants.GetValue(25)
                        LeftSpinBox.TabIndex = NumericConstants.GetValue(4)
                    Case NumericConstants.GetValue(1)
                        RightSpinBox.Left = LayoutMetrics.ScaleValue(NumericConstants.GetValue(268), NumericConstants.GetValue(0))
                        LeftSpinBox.Left = LayoutMetrics.ScaleValue(NumericConstants.GetValue(271), NumericConstants.GetValue(0))
                        RightSpinBox.TabIndex = NumericConstants.GetValue(4)
                        LeftSpinBox.TabIndex = NumericConstants.GetValue(25)
                End Select
            Case NumericConstants.GetValue(1)
                Select Case _borderHistory.Position
                    Case 0
                        RightSpinBox.Left = LayoutMetrics.ScaleValue(NumericConstants.GetValue(2397), NumericConstants.GetValue(0))
                        LeftSpinBox.Left = LayoutMetrics.ScaleValue(NumericConstants.GetValue(106), NumericConstants.GetValue(0))
                        RightSpinBox.TabIndex = NumericConstants.GetValue(25)
                        LeftSpinBox.TabIndex = NumericConstants.GetValue(4)
                    Case NumericConstants.GetValue(1)
                        RightSpinBox.Left = LayoutMetrics.ScaleValue(NumericConstants.GetValue(106), NumericConstants.GetValue(0))
                        LeftSpinBox.Left = LayoutMetrics.ScaleValue(NumericConstants.GetValue(2397), NumericConstants.GetValue(0))
                        RightSpinBox.TabIndex = NumericConstants.GetValue(4)
                        LeftSpinBox.TabIndex = NumericConstants.GetValue(25)
                End Select
        End Select
    End Sub
    Public Sub Any_ComboBoxTextChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' Each text change writes the combo text straight into NumBars and reapplies at once, with
        ' no separate confirm step.
        _borderHistory.NumBars = NumBarsComboBox.Text
        ApplyChanges()
    End Sub

    Private Sub FillAndLine(ByRef FillButton As SplitButton, ByRef FillStruct As ChartModel.FillStructure)
        ' Guarding AddHandler keeps repeat calls from stacking duplicate handlers, while
        ' InitiateFills still runs on every call.
        If Not initialLoadComplete Then
            AddHandler FillButton.ButtonClicked, AddressOf Button_ButtonClicked
            AddHandler FillButton.CustomButtonClicked, AddressOf Button_CustomButtonClicked
            AddHandler FillButton.GetWindowReady, AddressOf Button_GetWindowReady
        End If
        StyleApplier.InitiateFills(NumericConstants.GetValue(1), NumericConstants.GetValue(0), FillButton, FillStruct)
    End Sub

    Private Sub AddCOmboBoxHandlerIfAppropriate(ByRef comboName As ComboBoxNC, ByVal arrayType As String, ByVal defaultIndex As Integer)
        If Not initialLoadComplete Then
            AddHandler comboName.SelectedIndexChanged, AddressOf ComboBox_SelectedIndexChanged
            WindowHelpers.PopulateComboBox(comboName, arrayType)
        End If
        ' The handler is added before this assignment, so even the first load raises
        ' ComboBox_SelectedIndexChanged whenever the index actually changes.
        comboName.SelectedIndex = defaultIndex
    End Sub

    Private Sub RestoreSplitter(sender As Object, e As EventArgs)
        WindowHelpers.SetSplitterDistance(leftLabelOrig, MainSplitContainer)
    End Sub

    Private Sub SplitContainer1_SplitterMoved(sender As Object, e As System.Windows.Forms.SplitterEventArgs) Handles MainSplitContainer.SplitterMoved
        If initialLoadComplete Then
            ' With labelToSpinboxOrig at 120, a drag to 150 snaps back to 120 and leftLabelOrig
            ' becomes 120. A drag to 90 is kept as it is.
            If MainSplitContainer.SplitterDistance > labelToSpinboxOrig Then
                MainSplitContainer.SplitterDistance = labelToSpinboxOrig
            End If
            leftLabelOrig = MainSplitContainer.SplitterDistance
            WindowHelpers.SetSplitterDistance(leftLabelOrig, MainSplitContainer)
        End If

    End Sub

    ''' <summary>
    ''' On closing, an empty string is sent with code 0 via WindowMessenger.
    ''' </summary>
    Private Sub DivisionFrm_FormIsClosing(sender As Object, e As CancelEventArgs)
        Dim s As String = ""
        WindowMessenger.SendText(s, NumericConstants.GetValue(0))

    End Sub
#End Region

End Class
