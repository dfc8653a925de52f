''' <summary>
''' Edits the line group selected by LineGroups.Grp through the form's controls and previews the
''' result. ShowLineSettings loads that group's fill, width, arrows and pattern into the controls.
''' The fill button passes either the whole fill or only its solid colour to a picker, then redraws.
''' </summary>
Public Class LineDetailFrm

    Friend ChangesApplied As Boolean
    Friend LineGroups As ChartModel.LineGroupsStructure
    Friend FillSettings As ChartModel.FillStructure
    Friend GroupIndex As Integer
    Friend SymbolGroups As ChartModel.SymbolGroupsStructure
    Friend CaptionText As String
    Friend PreviewMode As Integer
    Friend UseSolidColor As Boolean
    Private ColorIndex As Integer
    Private IsFillEnabled As Boolean

    Friend Sub RefreshPreviewPicture()

        ' The fill flag and preview mode are applied to the groups first, so the rendered picture
        ' reflects them.
        PlotDrawingHelpers.ApplyLineGroupSettings(IsFillEnabled, PreviewMode, LineGroups)

        ButtonImages.RenderLineChart(SamplePictureTwo, LineGroups, SymbolGroups)

    End Sub

    Private Sub FillSplitButton_Click(sender As Object, e As EventArgs)

        ' UseSolidColor picks which part of the current group's fill is edited.
        If UseSolidColor = False Then

            ButtonImages.GetFillProperty(FillSplitButton, LineGroups.Group(LineGroups.Grp).Fill, ColorIndex)

        Else

            ButtonImages.PickColor(FillSplitButton, LineGroups.Group(LineGroups.Grp).Fill.SolidColor, ColorIndex)

        End If

        RefreshPreviewPicture()

    End Sub

    Private Sub ShowLineSettings()

        With LineGroups.Group(LineGroups.Grp)

            ButtonImages.SetFillButton(1, 0, FillSplitButton, .Fill)

            ' A width below 1, such as 0, is raised to 1 in the stored style itself, so the spin
            ' box and the group agree.
            If .Style.Width < 1 Then

                .Style.Width = 1

            End If

            CType(LineWidthSpinBox, NumericUpDown).Value = NumericHelpers.MaxIntValue(.Style.Width, 1)

            ButtonImages.SetBeginArrowButton(.Style.BeginArrow, BeginArrowDropDown)

            ButtonImages.SetEndArrowButton(.Style.EndArrow, EndArrowDropDown)

            ButtonImages.ApplyDropDownPattern(LineGroups, SymbolDropDown)

        End With

    End Sub

    Private Sub ControlValidating(sender As Object, e As System.ComponentModel.CancelEventArgs)

        Dim message As String = ""
        ' Every control raising this event sends the same empty text with code 0.
        WindowMessenger.SendText(message, 0)

    End Sub

End Class
