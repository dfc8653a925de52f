' Edits the style of one line group, the one at _lineGroups.Grp: width, pattern, arrows,
' transparency, fill and start/end extensions. InitializeControls fills the controls from that
' group and from _lineAddEnds. Fill changes and GhostReset write into the group and then call
' UpdatePreview, which redraws PreviewPictureBox and passes either the groups or the extensions to
' PlotDrawingHelpers, chosen by _changeType.
Imports GALVITRO2

Public Class LineDefaultStyleFrm
    Private _applyToAll As Boolean = False
    Dim _symbolGroups As ChartModel.SymbolGroupsStructure
    Friend _lineGroups As ChartModel.LineGroupsStructure      'group default 
    Friend _lineAddEnds As ChartModel.LineAddEndsType
    Friend _fillSettings As ChartModel.FillStructure
    Friend _activeIndex As Integer
    Friend _accepted As Boolean
    Friend _groupIndex As Integer           'group to edit
    Friend _solidColorOnly As Boolean
    Dim _changeType As Integer
    Dim _colorIndex As Integer
    ''' <summary>
    ''' The preview is drawn first. Then _changeType 0 applies the line groups and 1 applies the
    ''' extensions, while any other value applies nothing. It is reset to 0 afterward, so the next
    ''' call applies the groups unless _changeType is set again.
    ''' </summary>
    Friend Sub UpdatePreview()
        ButtonImages.RenderLineChart(PreviewPictureBox, _lineGroups, _symbolGroups)
        Select Case _changeType
            Case 0
                PlotDrawingHelpers.ApplyLineGroupSettings(_applyToAll, _groupIndex, _lineGroups)
            Case 1
                PlotDrawingHelpers.ApplyLineAddEndsSettings(_applyToAll, _groupIndex, _lineAddEnds)
        End Select
        _changeType = 0
    End Sub
    Private Sub OnFillButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' With _solidColorOnly set, only the fill's SolidColor is edited, not the whole fill.
        If _solidColorOnly = False Then
            ButtonImages.PickFill(FillButton, _lineGroups.Group(_lineGroups.Grp).Fill, _colorIndex) : UpdatePreview()
        Else
            ButtonImages.PickColor(FillButton, _lineGroups.Group(_lineGroups.Grp).Fill.SolidColor, _colorIndex) : UpdatePreview()
        End If
    End Sub
    Private Sub InitializeControls()
        If _solidColorOnly = False Then
            ButtonImages.SetFillButton(1, 0, FillButton, _lineGroups.Group(_lineGroups.Grp).Fill)
        Else
            ButtonImages.SetColorButton(0, FillButton, _lineGroups.Group(_lineGroups.Grp).Fill.SolidColor)
        End If
        With _lineGroups.Group(_lineGroups.Grp)
            ' This writes into the group itself, so a stored width of 0 or less becomes 1 even if
            ' the dialog is cancelled.
            If .Style.Width < 1 Then .Style.Width = 1
            WidthSpinBox.Value = .Style.Width

            ButtonImages.ApplyDropDownPattern(_lineGroups, StyleDropDown)
            ButtonImages.SetBeginArrow(_lineGroups.Group(_lineGroups.Grp).Style.BeginArrow, BeginArrowButton)
            ButtonImages.SetEndArrow(_lineGroups.Group(_lineGroups.Grp).Style.EndArrow, EndArrowButton)
            TransparencySpinBox.Value = .Transparency
        End With
        StartOffsetSpinBox.Value = _lineAddEnds.AddToStart
        EndOffsetSpinBox.Value = _lineAddEnds.AddToEnd
    End Sub
    Private Sub OnFormClosing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim text As String = ""
        WindowMessenger.SendText(text, 0)
    End Sub
    ''' <summary>
    ''' The fill dialog has stored its result in _fillSettings: it becomes the current group's fill
    ''' and the preview is redrawn.
    ''' </summary>
    Public Sub GhostReset()
        _lineGroups.Group(_lineGroups.Grp).Fill = _fillSettings.Clone
        UpdatePreview()
    End Sub
End Class
