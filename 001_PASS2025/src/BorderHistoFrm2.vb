''' <summary>
''' Edits a border-histogram style held in BorderHisto and replots it after each change by passing
''' Editing, CurrentColumn and BorderHisto to PlotStyleSetters.ApplyBorderHisto. The setup helpers
''' attach event handlers and fill combo items only while Editing is False, so a later call with
''' Editing True only reapplies values and presets. GhostReset restores one fill or frame from the
''' backups HistoFillBack and BorderFrameFillBack, with HistoFillCount choosing the target. SplitVal
''' carries the splitter distance between the two splitter handlers, and SplitLast caps it while
''' editing.
''' </summary>
Public Class BorderHistoFrm2

    ''' <summary>
    ''' Gates both handler wiring in the setup helpers and the splitter clamp in
    ''' SplitContainer2_SplitterMoved, and is passed on to every replot.
    ''' </summary>
    Private Editing As Boolean
    Friend AbortEditing As Boolean
    Friend CurrentName As String
    Friend BorderHisto As ChartModel.BorderHistoType
    Friend CurrentColumn As Integer
    Friend HistoFillBack As ChartModel.FillStructure
    Friend BorderFrameFillBack As ChartModel.LineGroupsStructure
    ''' <summary>
    ''' Picks GhostReset's target: 0 HistoFill, 1 PlotFill, 2 HistoFrame, 3 PlotFrame; any other
    ''' value restores nothing but still replots.
    ''' </summary>
    Private HistoFillCount As Integer
    Private BorderFrameFillCount As Integer
    ''' <summary>
    ''' SplitVal is the distance reapplied to SplitContainer2; SplitLast is the largest distance
    ''' allowed while editing.
    ''' </summary>
    Private SplitVal As Integer
    Private SplitLast As Integer

    Private Sub PlotData()
        PlotStyleSetters.ApplyBorderHisto(Editing,CurrentColumn,BorderHisto)
    End Sub

    ''' <summary>
    ''' Places the depth and rotate spin boxes and sets their tab order from VertHort and Position;
    ''' the two Position cases mirror each other by swapping both the Left values and the TabIndex
    ''' values.
    ''' </summary>
    Private Sub PosChangeLabelPosition()

        With BorderHisto
            Select Case .VertHort
                Case 0
                    Select Case .Position
                        Case 0
                            SpinBoxNC_Depth.Left = MeasureHelper.Measure(ConstantTable2.ConstantHashValue(271), ConstantTable2.ConstantHashValue(0))
                            SpinBoxNC_Rotate.Left = MeasureHelper.Measure(ConstantTable2.ConstantHashValue(268), ConstantTable2.ConstantHashValue(0))
                            SpinBoxNC_Depth.TabIndex = ConstantTable2.ConstantHashValue(25)
                            SpinBoxNC_Rotate.TabIndex = ConstantTable2.ConstantHashValue(4)
                        Case ConstantTable2.ConstantHashValue(1)
                            SpinBoxNC_Depth.Left = MeasureHelper.Measure(ConstantTable2.ConstantHashValue(268), ConstantTable2.ConstantHashValue(0))
                            SpinBoxNC_Rotate.Left = MeasureHelper.Measure(ConstantTable2.ConstantHashValue(271), ConstantTable2.ConstantHashValue(0))
                            SpinBoxNC_Depth.TabIndex = ConstantTable2.ConstantHashValue(4)
                            SpinBoxNC_Rotate.TabIndex = ConstantTable2.ConstantHashValue(25)
                        ' An unrecognised Position leaves both spin boxes where they were; an
                        ' unrecognised VertHort also falls through with no change.
                        Case Else
                            Exit Sub
                    End Select
                Case ConstantTable2.ConstantHashValue(1)
                    Select Case .Position
                        Case 0
                            SpinBoxNC_Depth.Left = MeasureHelper.Measure(ConstantTable2.ConstantHashValue(2397), ConstantTable2.ConstantHashValue(0))
                            SpinBoxNC_Rotate.Left = MeasureHelper.Measure(ConstantTable2.ConstantHashValue(106), ConstantTable2.ConstantHashValue(0))
                            SpinBoxNC_Depth.TabIndex = ConstantTable2.ConstantHashValue(25)
                            SpinBoxNC_Rotate.TabIndex = ConstantTable2.ConstantHashValue(4)
                        Case ConstantTable2.ConstantHashValue(1)
                            SpinBoxNC_Depth.Left = MeasureHelper.Measure(ConstantTable2.ConstantHashValue(106), ConstantTable2.ConstantHashValue(0))
                            SpinBoxNC_Rotate.Left = MeasureHelper.Measure(ConstantTable2.ConstantHashValue(2397), ConstantTable2.ConstantHashValue(0))
                            SpinBoxNC_Depth.TabIndex = ConstantTable2.ConstantHashValue(4)
                            SpinBoxNC_Rotate.TabIndex = ConstantTable2.ConstantHashValue(25)
                        Case Else
                            Exit Sub
                    End Select
            End Select
        End With
    End Sub

    Public Sub Any_ComboBoxTextChanged(sender as Object,e as EventArgs)

        ' NumBars is taken straight from the combo's text, and the chart is redrawn on each text
        ' change.
        BorderHisto.NumBars=ComboBoxNC4.Text
        PlotData()
    End Sub

    Public Sub GhostReset()
        ' Fills restore from HistoFillBack and frames from BorderFrameFillBack, so the matching
        ' backup must hold the member HistoFillCount names.
        Select Case HistoFillCount
            Case 0
                BorderHisto.HistoFill = HistoFillBack.Clone
            Case 1
                BorderHisto.PlotFill = HistoFillBack.Clone
            Case 2
                BorderHisto.HistoFrame = BorderFrameFillBack.Clone
            Case 3
                BorderHisto.PlotFrame = BorderFrameFillBack.Clone
        End Select
        PlotData()
    End Sub

    Private Sub SetupFillColor(ByRef SButton As GALVITRO2.SplitButton,ByRef FillStruct As ChartModel.FillStructure)
        ' Handlers are added only when not editing, so calling this again while editing does not
        ' subscribe the button twice.
        If Editing = False Then
            AddHandler SButton.CustomButtonClicked,AddressOf SplitGhostLoad
            AddHandler SButton.ButtonClicked,AddressOf SplitLoadFromFrame
            AddHandler SButton.GetWindowReady,AddressOf GetReadyForSelection
        End If
        ' The preset is applied on every call, so the button always reflects the current
        ' FillStruct.
        ChartRenderer.ApplyFillPreset(ConstantTable2.ConstantHashValue(1),ConstantTable2.ConstantHashValue(0),SButton,FillStruct)
    End Sub

    Private Sub SetupLineColor(ByRef SButton As GALVITRO2.SplitButton,ByRef LineStruct As ChartModel.LineGroupsStructure)
        If Editing = False Then
            AddHandler SButton.ButtonClicked,AddressOf SplitLoadFromFrame
            AddHandler SButton.GetWindowReady,AddressOf GetReadyForSelection
            AddHandler SButton.CustomButtonClicked,AddressOf SplitGhostLoad
        End If
        ChartRenderer.ApplyLineGroupsPreset(ConstantTable2.ConstantHashValue(0),SButton,LineStruct)
    End Sub

    Private Sub SetupComboBox(ByRef ComboBox As GALVITRO2.ComboBoxNC,ComboBoxText As String,Index As Integer)
        If Editing = False Then
            AddHandler ComboBox.SelectedIndexChanged,AddressOf Any_ComboBoxSelectedIndexChanged
            WindowHelpers.PopulateComboBox(ComboBox,ComboBoxText)
        End If
        ' Setting the index raises SelectedIndexChanged when it differs, so once the handler is
        ' attached this can trigger the combo's change logic.
        ComboBox.SelectedIndex= Index
    End Sub

    Private Sub SplitContainer_SplitterMoved(sender As Object,e As EventArgs)
        ' Forces SplitContainer2 back to the stored SplitVal whenever the other splitter moves.
        WindowHelpers.ApplySplitterDistance(SplitVal,SplitContainer2)
    End Sub

    Private Sub SplitContainer2_SplitterMoved(sender as Object,e as SplitterEventArgs) Handles SplitContainer2.SplitterMoved
        If Editing Then
            ' Clamps a drag past SplitLast; for example, with SplitLast 200, a drag to 250 is set
            ' back to 200 and SplitVal becomes 200.
            If SplitContainer2.SplitterDistance > SplitLast Then
                SplitContainer2.SplitterDistance = SplitLast
            End If
            SplitVal = SplitContainer2.SplitterDistance
            WindowHelpers.ApplySplitterDistance(SplitVal,SplitContainer2)
        End If
    End Sub
End Class
