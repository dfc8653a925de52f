''' <summary>
''' Holds the state and controls of a dialog for border-dot plot settings. Other code fills the
''' Friend fields, and the private helpers lay out the offset controls and attach handlers to the
''' combo boxes and split buttons. The bIsReset flag decides whether a load is a first setup or a
''' refresh. On the first load, handlers and items are added. On a refresh, only the values are
''' reapplied and splitter moves are clamped. Closing the form sends an empty text message through
''' WindowMessenger.
''' </summary>
Public Class BorderDotFrm

    Friend _isChanged As Boolean

    Friend _dotTitle As String
    Friend _plotType As ChartModel.BorderDotPlotType
    Friend _plotIndex As Integer
    Friend _fillSettings As ChartModel.FillStructure
    Friend _lineGroups As ChartModel.LineGroupsStructure
    Friend _maxDotCount As Integer
    Friend _selectedIndex As Integer

    ''' <summary>
    ''' The splitter distance last stored, reused by RestoreSplitterDistance to put the splitter
    ''' back.
    ''' </summary>
    Private Form_W_Temp As Integer
    Private Form_H_Temp As Integer
    ''' <summary>
    ''' Upper limit that SplitContainerMain_SplitterMoved enforces on the splitter distance.
    ''' </summary>
    Private splitter_dist_max As Integer

    Private SymbolGroupsStruct_BorderDot As ChartModel.SymbolGroupsStructure

    ''' <summary>
    ''' False on first load, so handlers and items are added only then. True on reloads, when only
    ''' selections and images are refreshed and splitter clamping is active.
    ''' </summary>
    Private bIsReset As Boolean


    ''' <summary>
    ''' VertHort picks which pair of horizontal positions the two offset spin boxes use. Position
    ''' decides which box takes each spot, and the TabIndex values swap along with them. Values that
    ''' match no case leave the layout unchanged.
    ''' </summary>
    Private Sub ShowValuesForPlotProperties()
        Select Case _plotType.VertHort
            Case 0
                Select Case _plotType.Position
                    Case 0
                        OffsetSpinBox.Left = MeasureHelper.ScaleX(ConstantTable2.ConstantHashValue(271), ConstantTable2.ConstantHashValue(0))
                        SecondOffsetSpinBox.Left = MeasureHelper.ScaleX(ConstantTable2.ConstantHashValue(292), ConstantTable2.ConstantHashValue(0))
                        OffsetSpinBox.TabIndex = ConstantTable2.ConstantHashValue(25)
                        SecondOffsetSpinBox.TabIndex = ConstantTable2.ConstantHashValue(4)
                    Case ConstantTable2.ConstantHashValue(1)
                        OffsetSpinBox.Left = MeasureHelper.ScaleX(ConstantTable2.ConstantHashValue(292), ConstantTable2.ConstantHashValue(0))
                        SecondOffsetSpinBox.Left = MeasureHelper.ScaleX(ConstantTable2.ConstantHashValue(271), ConstantTable2.ConstantHashValue(0))
                        OffsetSpinBox.TabIndex = ConstantTable2.ConstantHashValue(4)
                        SecondOffsetSpinBox.TabIndex = ConstantTable2.ConstantHashValue(25)
                End Select
            ' The second orientation uses a different pair of positions with the same swapping
            ' rule.
            Case ConstantTable2.ConstantHashValue(1)
                Select Case _plotType.Position
                    Case 0
                        OffsetSpinBox.Left = MeasureHelper.ScaleX(ConstantTable2.ConstantHashValue(2397), ConstantTable2.ConstantHashValue(0))
                        SecondOffsetSpinBox.Left = MeasureHelper.ScaleX(ConstantTable2.ConstantHashValue(268), ConstantTable2.ConstantHashValue(0))
                        OffsetSpinBox.TabIndex = ConstantTable2.ConstantHashValue(25)
                        SecondOffsetSpinBox.TabIndex = ConstantTable2.ConstantHashValue(4)
                    Case ConstantTable2.ConstantHashValue(1)
                        OffsetSpinBox.Left = MeasureHelper.ScaleX(ConstantTable2.ConstantHashValue(268), ConstantTable2.ConstantHashValue(0))
                        SecondOffsetSpinBox.Left = MeasureHelper.ScaleX(ConstantTable2.ConstantHashValue(2397), ConstantTable2.ConstantHashValue(0))
                        OffsetSpinBox.TabIndex = ConstantTable2.ConstantHashValue(4)
                        SecondOffsetSpinBox.TabIndex = ConstantTable2.ConstantHashValue(25)
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Hands the reset flag, selected index and plot type to the shared drawing helper.
    ''' </summary>
    Private Sub ApplyPlotTypeSettings()
        PlotDrawingHelpers.ApplyBorderDotPlotSettings(bIsReset, _selectedIndex, _plotType)
    End Sub

    ''' <summary>
    ''' The handler and item list are added only when bIsReset is False, so a reload does not attach
    ''' SelectedIndexChanged twice or duplicate the items. The selection is set on every call.
    ''' </summary>
    Private Sub LoadComboBox(ByRef comboBox As GALVITRO2.ComboBoxNC, ByVal items As String, ByVal index As Integer)
        If (bIsReset = False) Then
            AddHandler comboBox.SelectedIndexChanged, AddressOf ComboBox_SelectedIndexChanged
            WindowHelpers.PopulateComboBox(comboBox, items)
        End If
        comboBox.SelectedIndex = index
    End Sub

    ''' <summary>
    ''' Three handlers are attached only on first load. The fill image is refreshed from fill on
    ''' every call.
    ''' </summary>
    Private Sub LoadSplitButton(ByRef splitButton As GALVITRO2.SplitButton, ByRef fill As ChartModel.FillStructure)
        If (bIsReset = False) Then
            AddHandler splitButton.ButtonClicked, AddressOf SplitButton_ButtonClicked
            AddHandler splitButton.CustomButtonClicked, AddressOf SplitButton_CustomButtonClicked
            AddHandler splitButton.GetWindowReady, AddressOf SplitButton_GetWindowReady
        End If
        ButtonImages.SetFillButton(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(0), splitButton, fill)
    End Sub

    Private Sub BorderDotFrm_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim BorderDotType_temp As String = ""
        WindowMessenger.SendText(BorderDotType_temp, ConstantTable2.ConstantHashValue(0))
    End Sub

    Private Sub RestoreSplitterDistance(ByVal sender As Object, ByVal e As System.EventArgs)
        WindowHelpers.ApplySplitterDistance(Form_W_Temp, SplitContainerMain)
    End Sub

    ''' <summary>
    ''' Clamping runs only while bIsReset is True. For example, with splitter_dist_max 300, a drag
    ''' to 350 resets the distance to 300 and stores 300 in Form_W_Temp.
    ''' </summary>
    Private Sub SplitContainerMain_SplitterMoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SplitContainerMain.SplitterMoved
        If (bIsReset = True) Then

            If (Me.SplitContainerMain.SplitterDistance > splitter_dist_max) Then
                Me.SplitContainerMain.SplitterDistance = splitter_dist_max

            End If

            Form_W_Temp = Me.SplitContainerMain.SplitterDistance
            WindowHelpers.ApplySplitterDistance(Form_W_Temp, SplitContainerMain)
        End If
    End Sub

End Class
