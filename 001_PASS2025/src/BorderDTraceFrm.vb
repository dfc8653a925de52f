''' <summary>
''' Lays out the trace settings form and wires its combo boxes, split buttons and splitter to their
''' handlers. The WindowReady flag splits setup from later updates. While it is False, CmbChange and
''' SetSpltBtnHandlers attach their event handlers and fill their controls. Once it is True, those
''' calls only set values, and splitter moves are recorded. PosSplit is the state shared by
''' MainSplitContainer_SplitterMoved, which writes it, and RestoreSplitter, which reapplies it.
''' </summary>
Public Class BorderDTraceFrm
    ''' <summary>
    ''' Gates one-time handler wiring and splitter tracking; the checks below treat False as still
    ''' loading.
    ''' </summary>
    Private WindowReady As Boolean
    Friend IsBorderTraced As Boolean
    Friend _traceTitle As String
    Friend _traceType As ChartModel.BorderDTraceType
    Friend _traceIndex As Integer
    Friend _fill As ChartModel.FillStructure
    Friend _lineGroups As ChartModel.LineGroupsStructure
    Private SymbolGroup As ChartModel.SymbolGroupsStructure
    Private WindowTop As Integer
    Private WindowLeft As Integer
    ''' <summary>
    ''' Last accepted splitter distance, already clamped to MaxSplit when written by the
    ''' SplitterMoved handler.
    ''' </summary>
    Private PosSplit As Integer
    Private MaxSplit As Integer

    ''' <summary>
    ''' Chooses the left positions and tab order of the two spin boxes from VertHort and Position.
    ''' Within each VertHort branch, the two Position cases swap the boxes' X positions and tab
    ''' indices. If either value matches no case, the controls keep their current layout.
    ''' </summary>
    Private Sub SetFormValues()

        Select Case _traceType.VertHort
            Case 0
                Select Case _traceType.Position
                    Case 0
                        ScaleStepSpinBox.Left = MeasureHelper.XOfRulerPos(ConstantTable2.ConstantHashValue(61), ConstantTable2.ConstantHashValue(0))
                        ScaleSpinBox.Left = MeasureHelper.XOfRulerPos(ConstantTable2.ConstantHashValue(272), ConstantTable2.ConstantHashValue(0))
                        ScaleStepSpinBox.TabIndex = ConstantTable2.ConstantHashValue(25)
                        ScaleSpinBox.TabIndex = ConstantTable2.ConstantHashValue(4)
                    Case ConstantTable2.ConstantHashValue(1)
                        ScaleStepSpinBox.Left = MeasureHelper.XOfRulerPos(ConstantTable2.ConstantHashValue(272), ConstantTable2.ConstantHashValue(0))
                        ScaleSpinBox.Left = MeasureHelper.XOfRulerPos(ConstantTable2.ConstantHashValue(61), ConstantTable2.ConstantHashValue(0))
                        ScaleStepSpinBox.TabIndex = ConstantTable2.ConstantHashValue(4)
                        ScaleSpinBox.TabIndex = ConstantTable2.ConstantHashValue(25)
                End Select
            Case ConstantTable2.ConstantHashValue(1)
                Select Case _traceType.Position
                    Case 0
                        ScaleStepSpinBox.Left = MeasureHelper.XOfRulerPos(ConstantTable2.ConstantHashValue(2397), ConstantTable2.ConstantHashValue(0))
                        ScaleSpinBox.Left = MeasureHelper.XOfRulerPos(ConstantTable2.ConstantHashValue(304), ConstantTable2.ConstantHashValue(0))
                        ScaleStepSpinBox.TabIndex = ConstantTable2.ConstantHashValue(25)
                        ScaleSpinBox.TabIndex = ConstantTable2.ConstantHashValue(4)
                    Case ConstantTable2.ConstantHashValue(1)
                        ScaleStepSpinBox.Left = MeasureHelper.XOfRulerPos(ConstantTable2.ConstantHashValue(304), ConstantTable2.ConstantHashValue(0))
                        ScaleSpinBox.Left = MeasureHelper.XOfRulerPos(ConstantTable2.ConstantHashValue(2397), ConstantTable2.ConstantHashValue(0))
                        ScaleStepSpinBox.TabIndex = ConstantTable2.ConstantHashValue(4)
                        ScaleSpinBox.TabIndex = ConstantTable2.ConstantHashValue(25)
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' CmbBox is ByRef and is copied into a ComboBox variable for PopulateComboBox, then assigned
    ''' back. LineChange is attached before SelectedIndex is set, so a changed index raises
    ''' SelectedIndexChanged and LineChange also runs for the initial selection.
    ''' </summary>
    Private Sub CmbChange(ByRef CmbBox As GALVITRO2.ComboBoxNC, ByVal str As String, ByVal Ind As Integer)
        Dim Cmb As ComboBox
        If WindowReady = False Then
            AddHandler CmbBox.SelectedIndexChanged, AddressOf LineChange
            Cmb = CmbBox
            WindowHelpers.PopulateComboBox(Cmb, str)
            CmbBox = Cmb
        End If
        CmbBox.SelectedIndex = Ind
    End Sub
    ''' <summary>
    ''' Passes the ready flag along so the helper can tell a setup pass from a user change.
    ''' </summary>
    Private Sub CheckChange()
        PlotDrawingHelpers.ApplyBorderDTraceSettings(WindowReady, _traceIndex, _traceType)
    End Sub
    ''' <summary>
    ''' Handlers are attached only before the window is ready, but the button images are refreshed
    ''' from Fill on every call.
    ''' </summary>
    Private Sub SetSpltBtnHandlers(ByRef SpltBtn As GALVITRO2.SplitButton, ByRef Fill As ChartModel.FillStructure)
        If WindowReady = False Then
            AddHandler SpltBtn.ButtonClicked, AddressOf SplitButton_ButtonClicked
            AddHandler SpltBtn.CustomButtonClicked, AddressOf SplitButton_CustomButtonClicked
            AddHandler SpltBtn.GetWindowReady, AddressOf SplitButton_GetWindowReady
        End If
        ButtonImages.SetSplitButtonImages(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(0), SpltBtn, Fill)
    End Sub
    ''' <summary>
    ''' Has the EventHandler signature, so it can be attached to any plain event to put the splitter
    ''' back at PosSplit.
    ''' </summary>
    Private Sub RestoreSplitter(ByVal sender As Object, ByVal e As EventArgs)
        WindowHelpers.SplitterState(PosSplit, MainSplitContainer)
    End Sub
    ''' <summary>
    ''' Moves during loading are ignored. If MaxSplit is 300 and the user drags to 350, the distance
    ''' is forced back to 300 and PosSplit becomes 300.
    ''' </summary>
    Private Sub MainSplitContainer_SplitterMoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles MainSplitContainer.SplitterMoved
        If WindowReady = True Then
            If MainSplitContainer.SplitterDistance > MaxSplit Then
                MainSplitContainer.SplitterDistance = MaxSplit
            End If
            PosSplit = MainSplitContainer.SplitterDistance
            WindowHelpers.SplitterState(PosSplit, MainSplitContainer)
        End If
    End Sub

    ''' <summary>
    ''' With no Handles clause, this runs only if AddHandler wires it to the form's closing event.
    ''' </summary>
    Private Sub BorderDTraceFrm_FormClosing(sender As Object, e As System.ComponentModel.CancelEventArgs)
        WindowMessenger.SendText("", ConstantTable2.ConstantHashValue(0))
    End Sub

End Class
