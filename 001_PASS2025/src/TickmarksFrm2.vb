' Edits one tickmark's settings from the form's controls and redraws a preview bitmap in
' PreviewBox after each change. DrawGraph renders into a new bitmap sized to the preview box,
' passes GraphFill, _quality and _tickmark to PlotStyleSetters.ApplyTickmarks, and then swaps the
' image. The fill split-button handlers copy the transparency spinner into the tickmark before
' changing TickFill. The position radio handlers act only while GraphFill is True. GhostReset puts
' a clone of _fill back into TickFill.
Partial Public Class TickmarksFrm2
    Dim GraphFill As Boolean = False

    Friend _isModified As Boolean
    Friend _tickmarkIndex As Integer
    Friend _lineGroups As ChartModel.LineGroupsStructure
    Friend _tickmark As ChartModel.TickmarkStructure
    Friend _fill As ChartModel.FillStructure
    Friend _statusText As String
    Friend _panelMode As Integer
    Friend _quality As Integer

    Dim FillID As Integer

    ''' <summary>
    ''' Picks the form height from _panelMode: 0, the value of GetValue(2), and any other value each
    ''' select a different constant.
    ''' </summary>
    Friend Sub UpdateHeight()
        If _panelMode = 0 Then
            Me.Height = NumericConstants.GetValue(3450)
        ElseIf _panelMode = NumericConstants.GetValue(2) Then
            Me.Height = NumericConstants.GetValue(451)
        Else
            Me.Height = NumericConstants.GetValue(3451)
        End If
    End Sub
    Public Sub GhostReset()
        _tickmark.TickFill = CType(_fill.Clone, ChartModel.FillStructure)
        DrawGraph()
    End Sub
    Private Sub DrawGraph()
        Dim B As New Bitmap(Me.PreviewBox.Width, Me.PreviewBox.Height)

        ChartRenderer.DrawTickmarks(_tickmarkIndex, Me.PreviewBox.Width, Me.PreviewBox.Height, _lineGroups, _tickmark, B)
        PlotStyleSetters.ApplyTickmarks(GraphFill, _quality, _tickmark)
        ' The old image is disposed only after the box holds the new bitmap, so the control never
        ' points at a disposed image. It is Nothing on the first draw.
        Dim OldImage As Image = Me.PreviewBox.Image
        Me.PreviewBox.Image = B
        If OldImage IsNot Nothing Then OldImage.Dispose()
    End Sub
    Private Sub ButtonNC5_Click(sender As System.Object, e As System.EventArgs)
        Dim B As Integer
        ' The preset index is the split button's selected index shifted by GetValue(1).
        B = Me.FillSplitButton.SelectedIndex + NumericConstants.GetValue(1)

        ' The spinner value is stored before the fill changes, so the redraw uses the current
        ' transparency.
        _tickmark.Transparency = CInt(Me.TransparencySpinBox.Value)
        ChartRenderer.ApplyFillPreset(NumericConstants.GetValue(1), B, Me.FillSplitButton, _tickmark.TickFill)
        DrawGraph()
    End Sub
    Private Sub ButtonNC9_Click(sender As System.Object, e As System.EventArgs)
        _tickmark.Transparency = CInt(Me.TransparencySpinBox.Value)
        ChartRenderer.ShowFillDialog(Me.FillSplitButton, _tickmark.TickFill, FillID)
        DrawGraph()
    End Sub
    Private Sub ButtonNC8_Click(sender As System.Object, e As System.EventArgs)
        ButtonImages.SetupSplitButtonLayout(Me.FillSplitButton)
    End Sub
    ''' <summary>
    ''' Each call adds these handlers again, so calling it twice makes every event run its handler
    ''' twice.
    ''' </summary>
    Private Sub SetColor(ByRef DrawButton As GALVITRO2.SplitButton, ByRef InTickFill As ChartModel.FillStructure)
        AddHandler DrawButton.ButtonClicked, AddressOf ButtonNC5_Click
        AddHandler DrawButton.CustomButtonClicked, AddressOf ButtonNC9_Click
        AddHandler DrawButton.GetWindowReady, AddressOf ButtonNC8_Click
        AddHandler Me.FirstRadioButton.CheckedChanged, AddressOf TickStyle_CheckedChanged
        AddHandler Me.ThirdRadioButton.CheckedChanged, AddressOf TickStyle_CheckedChanged
        AddHandler Me.SecondRadioButton.CheckedChanged, AddressOf TickStyle_CheckedChanged

        ChartRenderer.ApplyFillPreset(NumericConstants.GetValue(1), NumericConstants.GetValue(0), DrawButton, InTickFill)
    End Sub
    ''' <summary>
    ''' CheckedChanged fires for both the button being cleared and the one being set. The Checked
    ''' test lets only the newly selected button change Position.
    ''' </summary>
    Private Sub ShowData(sender As System.Object, e As System.EventArgs) Handles StartRadioButton.CheckedChanged
        If GraphFill Then
            If StartRadioButton.Checked = True Then
                _tickmark.Position = NumericConstants.GetValue(0)
                DrawGraph()
            End If
        End If
    End Sub


    Private Sub RadioButtonNC8_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CenterRadioButton.CheckedChanged
        If GraphFill Then
            If CenterRadioButton.Checked = True Then
                _tickmark.Position = NumericConstants.GetValue(1)
                DrawGraph()
            End If
        End If
    End Sub

    Private Sub RadioButtonNC7_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles EndRadioButton.CheckedChanged
        If GraphFill Then
            If EndRadioButton.Checked = True Then
                _tickmark.Position = NumericConstants.GetValue(2)
                DrawGraph()
            End If
        End If
    End Sub


End Class
