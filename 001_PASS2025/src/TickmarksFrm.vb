' Lets the user choose tick mark position and fill for an axis, with a live preview. Each edit
' handler updates TickStruct and then calls LoadDrawingBox, which applies the settings for the
' chart at theChartIndex and redraws the preview. UsingApplyToAll decides whether the fill split
' button offers plain colours (editing only TickFill.SolidColor) or full fills (editing the whole
' TickFill). The position radios act only once FirstTimeHere is True. GhostReset takes a finished
' fill from TheFill.
Partial Public Class TickmarksFrm

    Private FirstTimeHere As Boolean
    Friend numTickmarks As Boolean
    Friend AxisNumber As Integer
    Friend LineGroups As ChartModel.LineGroupsStructure
    Friend TickStruct As ChartModel.TickmarkStructure
    Friend TheFill As ChartModel.FillStructure

    Friend whichAxis As Integer
    Friend PropToChange As String
    Friend EndOfRange As Integer
    Friend theChartIndex As Integer

    Friend UsingApplyToAll As Boolean
    Private SubIndex As Integer

    ''' <summary>
    ''' Builds a new bitmap the size of the preview box, pushes TickStruct into the chart's
    ''' settings, draws the ticks onto the bitmap and swaps it in. The old image is disposed only
    ''' after the new one is assigned, so the box never shows a disposed bitmap.
    ''' </summary>
    Private Sub LoadDrawingBox()
        Dim DrawingBox As New Bitmap(TickPreviewBox.Width, TickPreviewBox.Height)
        PlotDrawingHelpers.ApplyTickmarkSettings(FirstTimeHere, theChartIndex, TickStruct)
        ButtonImages.DrawTickmarks(AxisNumber, TickPreviewBox.Width, TickPreviewBox.Height, LineGroups, TickStruct, DrawingBox)
        Dim OldImage As Image = TickPreviewBox.Image
        TickPreviewBox.Image = DrawingBox
        If OldImage IsNot Nothing Then OldImage.Dispose()
    End Sub

    ''' <summary>
    ''' Sends an empty text with 0 through WindowMessenger when the form is closing.
    ''' </summary>
    Private Sub ApplyTickMarksFormClosing(ByVal sender As Object, ByVal myevent As System.ComponentModel.CancelEventArgs)
        Dim FormClosingCall As String = ""
        WindowMessenger.SendText(FormClosingCall, 0)
    End Sub

    ''' <summary>
    ''' CheckedChanged also fires on the radio being unchecked, so only the newly checked radio
    ''' writes Position. The Center radio gives 0, Start gives 1 and End gives 2.
    ''' </summary>
    Private Sub DrawOuterTicksRadioBtnClicked(ByVal sender As Object, ByVal myevent As EventArgs) Handles CenterRadio.CheckedChanged
        If FirstTimeHere = True Then
            If CenterRadio.Checked = True Then
                TickStruct.Position = 0
                LoadDrawingBox()
            End If
        End If
    End Sub

    Private Sub DrawInnerTicksRadioBtnClicked(ByVal sender As Object, ByVal myevent As EventArgs) Handles StartRadio.CheckedChanged
        If FirstTimeHere = True Then
            If StartRadio.Checked = True Then
                TickStruct.Position = 1
                LoadDrawingBox()
            End If
        End If
    End Sub

    Private Sub DrawCenterTicksRadioBtnClicked(ByVal sender As Object, ByVal myevent As EventArgs) Handles EndRadio.CheckedChanged
        If FirstTimeHere = True Then
            If EndRadio.Checked = True Then
                TickStruct.Position = 2
                LoadDrawingBox()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Wires the split button and fill-type radios to their handlers, then selects the starting
    ''' entry at index 0 from the TheFill parameter: a colour in colour-only mode, otherwise a fill.
    ''' </summary>
    Private Sub SetUpTicks(ByRef SplitButton1 As GALVITRO2.SplitButton, ByRef TheFill As ChartModel.FillStructure)
        AddHandler SplitButton1.ButtonClicked, AddressOf SplitButton1BClicked
        AddHandler SplitButton1.GetWindowReady, AddressOf SplitButton1Ready
        AddHandler Me.FillRadio.CheckedChanged, AddressOf FillTypeRadioCheckedChanged
        AddHandler Me.SolidRadio.CheckedChanged, AddressOf FillTypeRadioCheckedChanged
        AddHandler SplitButton1.CustomButtonClicked, AddressOf CustomSplitButtonOfLocationClicked_Click
        AddHandler NoneRadio.CheckedChanged, AddressOf FillTypeRadioCheckedChanged

        If UsingApplyToAll = True Then
            ButtonImages.SelectColorFromList(0, SplitButton1, TheFill.SolidColor)
        Else
            ButtonImages.SelectFillFromList(1, 0, SplitButton1, TheFill)
        End If
    End Sub

    ''' <summary>
    ''' The custom entry opens a picker that writes straight into TickStruct.TickFill. Transparency
    ''' is then read from the spin box so the redraw uses its current value.
    ''' </summary>
    Private Sub CustomSplitButtonOfLocationClicked_Click(ByVal sender As Object, ByVal myevent As System.EventArgs)
        If UsingApplyToAll = True Then
            ButtonImages.PickColor(TickFillButton, TickStruct.TickFill.SolidColor, SubIndex)
        Else
            ButtonImages.PickFill(TickFillButton, TickStruct.TickFill, SubIndex)
        End If
        TickStruct.Transparency = CInt(TransparencySpinBox.Value)
        LoadDrawingBox()
    End Sub

    Private Sub SplitButton1Ready(ByVal sender As Object, ByVal myevent As System.EventArgs)
        If UsingApplyToAll = True Then
            ButtonImages.SetupColorSplitButtonLayout(TickFillButton)
        Else
            ButtonImages.SetupSplitButtonLayout(TickFillButton)
        End If
    End Sub

    ''' <summary>
    ''' The selected index is shifted up by one before lookup, and SetUpTicks uses 0 for the
    ''' starting entry. For example, SelectedIndex 2 is passed as 3.
    ''' </summary>
    Private Sub SplitButton1BClicked(ByVal sender As Object, ByVal myevent As System.EventArgs)
        Dim TheSplitButtonIndex As Integer
        TheSplitButtonIndex = TickFillButton.SelectedIndex + 1
        If UsingApplyToAll = True Then
            ButtonImages.SelectColorFromList(TheSplitButtonIndex, TickFillButton, TickStruct.TickFill.SolidColor)
        Else
            ButtonImages.SelectFillFromList(1, TheSplitButtonIndex, TickFillButton, TickStruct.TickFill)
        End If
        TickStruct.Transparency = CInt(TransparencySpinBox.Value)
        LoadDrawingBox()
    End Sub
    ''' <summary>
    ''' The fill dialog has stored its result in TheFill: it becomes the tick fill and the preview
    ''' is redrawn.
    ''' </summary>
    Public Sub GhostReset()
        TickStruct.TickFill = TheFill.Clone
        LoadDrawingBox()
    End Sub
End Class
