' Holds the settings of a border-box plot and lays out the form's controls to match them. The
' setup helpers attach event handlers and fill lists only while vIsLoading is False, but they
' always apply the selection or button contents. SynchControls rearranges the two spin boxes to
' follow the plot type's VertHort value. The splitter position is kept in a field, capped, and
' reapplied through WindowHelpers whenever the splitter moves or the panel resizes.
Option Explicit On

Imports GALVITRO

Public Class BorderBoxFrm
    ''' <summary>
    ''' Gates handler wiring, list population and splitter saving; while it is True, the helpers
    ''' only apply selections and button contents.
    ''' </summary>
    Private vIsLoading As Boolean
    Friend _isFrozen As Boolean
    Friend _titleText As String
    Friend _plotType As ChartModel.BorderBoxPlotType
    Friend _plotIndex As Integer
    Friend _fillSettings As ChartModel.FillStructure
    Friend _lineGroups As ChartModel.LineGroupsStructure
    Friend _lineCount As Integer

    Private InnerSymbolGroupsStruct As ChartModel.SymbolGroupsStructure
    Private mintWidth As Integer
    Private mintHeight As Integer
    Private splitterDistance As Integer ' Saves the splitter distance so the setting can be re-applied.
    ''' <summary>
    ''' Upper bound that MainSplitContainer_SplitterMoved enforces before it saves splitterDistance.
    ''' </summary>
    Private splitterMaximum As Integer

    Private Sub RefreshAllControls()
        ' Passes the loading flag, plot index and plot type to the shared helper, which does the
        ' actual control update.
        PlotDrawingHelpers.ApplyBorderBoxPlotSettings(vIsLoading, _plotIndex, _plotType)
    End Sub

    Private Sub SynchControls()
        ' The two branches swap the Left and TabIndex arguments between the spin boxes, so the
        ' controls trade places and tab order; any other VertHort value leaves them where they
        ' are.
        Select Case _plotType.VertHort
            Case 0
                WidthSpinBox.Left = MeasureHelper.ScaleValue(ConstantTable2.ConstantHashValue(636), ConstantTable2.ConstantHashValue(0))
                MarkerSpinBox.Left = MeasureHelper.ScaleValue(ConstantTable2.ConstantHashValue(272), ConstantTable2.ConstantHashValue(0))
                WidthSpinBox.TabIndex = ConstantTable2.ConstantHashValue(25)
                MarkerSpinBox.TabIndex = ConstantTable2.ConstantHashValue(4)
            Case ConstantTable2.ConstantHashValue(1)
                WidthSpinBox.Left = MeasureHelper.ScaleValue(ConstantTable2.ConstantHashValue(294), ConstantTable2.ConstantHashValue(0))
                MarkerSpinBox.Left = MeasureHelper.ScaleValue(ConstantTable2.ConstantHashValue(614), ConstantTable2.ConstantHashValue(0))
                WidthSpinBox.TabIndex = ConstantTable2.ConstantHashValue(4)
                MarkerSpinBox.TabIndex = ConstantTable2.ConstantHashValue(25)
        End Select
    End Sub

    Private Sub FormatDataList(ByRef paramComboBox As ComboBoxNC, paramFilter As String, paramIndex As Integer)
        ' Populates the Datalist boxes.
        If vIsLoading = False Then
            ' The handler is attached before SelectedIndex is set below, so DataListChanged can
            ' react to that initial selection.
            AddHandler paramComboBox.SelectedIndexChanged, AddressOf DataListChanged
            WindowHelpers.PopulateComboBox(paramComboBox, paramFilter)
        End If
        ' Runs in both modes, so a reload restores the chosen item without adding the handler or
        ' list items again.
        paramComboBox.SelectedIndex = paramIndex  ' set the initially selected item.
    End Sub

    Private Sub FormatFontButtonArea(ByRef ObjectSplitButton As SplitButton, ByRef ObjectFillStructure As ChartModel.FillStructure)
        'Formats the splitbuttons for Fonts and the custom font dialog box from these buttons.
        If vIsLoading = False Then
            AddHandler ObjectSplitButton.CustomButtonClicked, AddressOf CustomButtonClicked
            AddHandler ObjectSplitButton.ButtonClicked, AddressOf ButtonClicked
            AddHandler ObjectSplitButton.GetWindowReady, AddressOf NCSplitButtonFont_GetWindowReady
        End If
        ' Runs even while loading, so the button's font content is refreshed without attaching the
        ' handlers a second time.
        ButtonImages.PopulateFonts(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(0), ObjectSplitButton, ObjectFillStructure)
    End Sub

    ''' <summary>
    ''' Wires the same three handlers as the font buttons, including
    ''' NCSplitButtonFont_GetWindowReady, then fills the button with colors.
    ''' </summary>
    Private Sub FormatColorButtonArea(ByRef ObjectSplitButton As SplitButton, ByRef ObjectColorsStruct As Integer)
        If vIsLoading = False Then
            AddHandler ObjectSplitButton.CustomButtonClicked, AddressOf CustomButtonClicked
            AddHandler ObjectSplitButton.ButtonClicked, AddressOf ButtonClicked
            AddHandler ObjectSplitButton.GetWindowReady, AddressOf NCSplitButtonFont_GetWindowReady
        End If
        ButtonImages.PopulateColors(ConstantTable2.ConstantHashValue(0), ObjectSplitButton, ObjectColorsStruct)
    End Sub

    Private Sub SplitContainerResizePanel1(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Reapplies the saved distance rather than the current one, so the panel keeps the width
        ' that was last set.
        WindowHelpers.ApplySplitterDistance(splitterDistance, MainSplitContainer)
    End Sub

    Private Sub MainSplitContainer_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles MainSplitContainer.SplitterMoved
        If Not vIsLoading Then
            ' Only runs once vIsLoading is cleared. The distance is capped at splitterMaximum before
            ' it is stored, so the saved value never exceeds it. Splitter moves made while
            ' loading are not saved.
            If MainSplitContainer.SplitterDistance > splitterMaximum Then
                MainSplitContainer.SplitterDistance = splitterMaximum
            End If
            ' For example, with splitterMaximum at 300, a drag to 350 is reset to 300 and 300 is
            ' stored.
            splitterDistance = MainSplitContainer.SplitterDistance
            WindowHelpers.ApplySplitterDistance(splitterDistance, MainSplitContainer)
        End If
    End Sub

    Private Sub BorderBoxForm_FormClosing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim strEmpty As String = ""

        ' Sends an empty string through WindowMessenger when the form closes.
        WindowMessenger.SendText(strEmpty, ConstantTable2.ConstantHashValue(0))
    End Sub
End Class
