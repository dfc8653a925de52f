' Edits the default style of a line chart's current line group and draws the result in a preview
' picture box. The fill dialog and GhostReset both change the current group's fill, keep a clone
' of it in DefaultFill, and then call ApplyStyle. ApplyStyle either pushes the real settings
' through PlotStyleSetters, or builds a scratch group from fixed defaults plus the checked options
' for the preview. LineReset copies those same defaults back into the real group, but only for the
' checked categories.
Option Explicit On
Imports System.Windows.Forms
Public Class LineDefaultStyleFrm2

    Private _applyToSelected As Boolean
    Friend _lineGroups As ChartModel.LineGroupsStructure
    Friend _fillGroups As ChartRenderer.FillGroupsStructure
    Friend _addEndsSettings As ChartModel.LineAddEndsType
    Friend _fillSettings As ChartModel.FillStructure

    Friend _showPreview As Boolean
    Friend _groupIndex As Integer
    Friend _changeAllFills As Boolean
    Friend _isPreviewEnabled As Boolean

    Friend _captionText As String
    Friend _changeAllSettings As ChartRenderer.LineChangeAllStructure

    ''' <summary>
    ''' Chooses what ApplyStyle pushes: 0 sends the line groups, 1 sends the add-ends settings.
    ''' </summary>
    Private Pattern As Integer
    Private Lines As Integer
    ''' <summary>
    ''' Copy of the current group's fill, which the preview uses when the fill radio button is
    ''' checked.
    ''' </summary>
    Private DefaultFill As ChartModel.FillStructure
    Private PrevLineGroups As ChartModel.LineGroupsStructure
    Private PrevDefaultLineAddEnds As ChartModel.LineAddEndsType

    Private Sub FillD(ByVal sender As Object, ByVal e As EventArgs)
        ' The dialog edits the current group's fill in place; a clone is then kept for the
        ' preview.
        ChartRenderer.ShowFillDialog(FillSplitButton, _lineGroups.Group(_lineGroups.GroupIndex).Fill, Lines)
        Me.DefaultFill = _lineGroups.Group(_lineGroups.GroupIndex).Fill.Clone
        ApplyStyle()
    End Sub

    Public Sub GhostReset()
        ' Restores the current group's fill from a clone of _fillSettings.
        _lineGroups.Group(_lineGroups.GroupIndex).Fill = _fillSettings.Clone
        Me.DefaultFill = _lineGroups.Group(_lineGroups.GroupIndex).Fill.Clone
        ApplyStyle()
    End Sub

    Friend Sub ApplyStyle()
        ' With _isPreviewEnabled False, the real groups are drawn and applied, and the scratch
        ' preview below is skipped.
        If Not _isPreviewEnabled Then
            ChartRenderer.RenderLineChart(PreviewPictureBox, _lineGroups, _fillGroups)
            Select Case Pattern
                Case 0
                    PlotStyleSetters.ApplyLineGroups(_applyToSelected, _groupIndex, _lineGroups)
                Case 1
                    PlotStyleSetters.ApplyLineAddEnds(_applyToSelected, _groupIndex, _addEndsSettings)
            End Select
            ' Resetting here makes the next call push line groups unless Pattern is set to 1
            ' again.
            Pattern = 0
            Exit Sub
        End If

        ' Rebuilt from fixed defaults on every call, so unchecked options show defaults rather
        ' than values left from an earlier preview.
        PrevLineGroups.InitializeGroups(1, 0, 2, 0, 0, 1, 1, Color.Black)
        With PrevLineGroups.Group(PrevLineGroups.GroupIndex)
            If FillCheckBox.Checked Then
                If FillRadioButton.Checked Then
                    .Fill = DefaultFill
                End If
            End If

            If TransparencyCheckBox.Checked Then
                .Transparency = CInt(TransparencySpinBox.Value)
            End If

            If WidthCheckBox.Checked Then
                .Style.Width = CInt(WidthSpinBox.Value)
            End If

            If ArrowsCheckBox.Checked Then
                ' Pattern choices are offset by one from the list, so index 0 selects pattern 1.
                .Style.Pattern.PatternChoice = PatternDropDown.SelectedIndex + 1
                .Style.BeginArrow = BeginArrowDropDown.SelectedIndex
                .Style.EndArrow = EndArrowDropDown.SelectedIndex
            End If
        End With

        ' Add-ends return to their defaults first; checked spin values then override them.
        PrevDefaultLineAddEnds.SetActive(0)
        With PrevDefaultLineAddEnds
            If AddEndsCheckBox.Checked Then
                .AddToStart = CInt(AddToStartSpinBox.Value)
                .AddToEnd = CInt(AddToEndSpinBox.Value)
            End If
        End With

        ChartRenderer.RenderLineChart(PreviewPictureBox, PrevLineGroups, _fillGroups)
    End Sub

    Private Sub LineReset()
        With _lineGroups.Group(_lineGroups.GroupIndex)
            ' Defaults are built first and copied only into the checked categories; the others
            ' keep their current values.
            PrevLineGroups.InitializeGroups(1, 0, 2, 0, 0, 1, 1, Color.Black)
            If FillCheckBox.Checked Then
                .Fill = PrevLineGroups.Group(PrevLineGroups.GroupIndex).Fill
            End If
            If TransparencyCheckBox.Checked Then
                .Transparency = PrevLineGroups.Group(PrevLineGroups.GroupIndex).Transparency
            End If
            If WidthCheckBox.Checked Then
                .Style.Width = PrevLineGroups.Group(PrevLineGroups.GroupIndex).Style.Width
            End If
            If ArrowsCheckBox.Checked Then
                .Style.Pattern.PatternChoice = PrevLineGroups.Group(PrevLineGroups.GroupIndex).Style.Pattern.PatternChoice
                .Style.BeginArrow = PrevLineGroups.Group(PrevLineGroups.GroupIndex).Style.BeginArrow
                .Style.EndArrow = PrevLineGroups.Group(PrevLineGroups.GroupIndex).Style.EndArrow
            End If
        End With

        If AddEndsCheckBox.Checked Then
            With _addEndsSettings
                PrevDefaultLineAddEnds.SetActive(0)
                .AddToStart = PrevDefaultLineAddEnds.AddToStart
                .AddToEnd = PrevDefaultLineAddEnds.AddToEnd
            End With
        End If

        ' FillChangeType becomes 1 when all fills are to change and 0 otherwise.
        If _changeAllFills Then
            _changeAllSettings.FillChangeType = 1
        Else
            _changeAllSettings.FillChangeType = 0
        End If
    End Sub
End Class
