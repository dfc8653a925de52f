''' <summary>
''' Holds one bar's chart style in _barType and lets the user edit its fill through split buttons,
''' transparency and radio controls. Each click handler writes its choice into _barType and then
''' calls zvoidupdate, which passes the style, _barIndex and _handlersSet to
''' PlotDrawingHelpers.ApplyBarSettings. _useSolidFill decides whether the handlers edit the whole
''' fill structure or only its solid colour. GhostReset puts stored default or saved colour values
''' back into _barType and reapplies them, and closing the form sends a message through
''' WindowMessenger.
''' </summary>
Public Class BarsFrm


    Private _handlersSet As Boolean
    Friend _isDirty As Boolean
    Friend _barTitle As String
    Friend _barType As ChartModel.BarType
    Friend _barWidth As Integer
    Friend _fillColorValue As Integer
    Friend _defaultFill As ChartModel.FillStructure
    Friend _barIndex As Integer
    Friend _useSolidFill As Boolean
    Dim _solidColorMode As Integer
    Dim _customColor As Integer


    ''' <summary>
    ''' The handlers and GhostReset all end here, so every edit reaches the chart by the same call.
    ''' </summary>
    Private Sub zvoidupdate()
        PlotDrawingHelpers.ApplyBarSettings(_handlersSet, _barIndex, _barType)
    End Sub

    Private Sub SetUpSelSplit(ByRef ButtonSplt As GALVITRO2.SplitButton, ByRef SelNo As Integer)
        ' Handlers are attached only while _handlersSet is False; attaching them a second time
        ' would make each click run its handler twice.
        If _handlersSet = False Then

            AddHandler ButtonSplt.ButtonClicked, AddressOf SplitBut_ButtonClicked
            AddHandler ButtonSplt.GetWindowReady, AddressOf BorderRectangle_GetWindowReady
            AddHandler ButtonSplt.CustomButtonClicked, AddressOf SplitBut_CustomButtonClicked

        End If
        ButtonImages.SelChangeSplit(ConstantTable2.ConstantHashValue(0), ButtonSplt, SelNo)


    End Sub

    Private Sub BorderRectangle_GetWindowReady(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim but As GALVITRO2.SplitButton
        but = CType(sender, GALVITRO2.SplitButton)
        ButtonImages.SetupSplitWindow(but)

    End Sub


    Private Sub SplitBut_ButtonClickedSingle(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim BarNo As Integer
        ' The selector's index is shifted by a table constant before use, and _useSolidFill then
        ' picks whether the whole Fill or only its SolidColor is changed.
        BarNo = FillSelector.SelectedIndex + ConstantTable2.ConstantHashValue(1)
        If (_useSolidFill = False) Then
            ButtonImages.DefChangeSplit(ConstantTable2.ConstantHashValue(1), BarNo, FillSelector, _barType.Fill)
        Else
            ButtonImages.SelChangeSplit(BarNo, FillSelector, _barType.Fill.SolidColor)

        End If
        ' The spin box is read on each click so the reapplied fill carries its current
        ' transparency.
        _barType.FillTransparency = TransparencySpinBox.Value
        zvoidupdate()
    End Sub


    Private Sub SplitBut_CustomButtonClickedSingle(ByVal sender As Object, ByVal e As System.EventArgs)
        If _useSolidFill = False Then
            ButtonImages.CustBClickDone(FillSelector, _barType.Fill, _customColor)
        Else
            ' Records that the custom pick went to the solid colour; GhostReset reads this mode to
            ' choose between restoring SolidColor and BorderColor.
            _solidColorMode = ConstantTable2.ConstantHashValue(1)
            ButtonImages.PickColor(FillSelector, _barType.Fill.SolidColor, _customColor)
        End If
        _barType.FillTransparency = TransparencySpinBox.Value

        zvoidupdate()
    End Sub

    Private Sub SplitBut_GetWindowReadySingle(ByVal sender As Object, ByVal e As System.EventArgs)
        If _useSolidFill = False Then
            ButtonImages.SetupSplitButtonLayout(FillSelector)
            Exit Sub
        End If
        ButtonImages.SetupSplitWindow(FillSelector)
    End Sub


    Private Sub SetUpSelSplit(ByRef ButtonSplt As GALVITRO2.SplitButton, ByRef Fillstruct As ChartModel.FillStructure)
        If _handlersSet = False Then
            AddHandler ButtonSplt.ButtonClicked, AddressOf SplitBut_ButtonClickedSingle
            AddHandler ButtonSplt.GetWindowReady, AddressOf SplitBut_GetWindowReadySingle
            AddHandler ButtonSplt.CustomButtonClicked, AddressOf SplitBut_CustomButtonClickedSingle
            ' Both radio buttons share one change handler and are hooked in the same one-time
            ' block as the split-button events.
            AddHandler SolidBorderRadio.CheckedChanged, AddressOf zUpdateCheck
            AddHandler GradientRadio.CheckedChanged, AddressOf zUpdateCheck
        End If


        If Me._useSolidFill = True Then
            ButtonImages.SelChangeSplit(ConstantTable2.ConstantHashValue(0), ButtonSplt, Fillstruct.SolidColor)
        Else
            ButtonImages.DefChangeSplit(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(0), ButtonSplt, Fillstruct)
        End If


    End Sub

    ''' <summary>
    ''' Id 0 restores the stored default fill. The other handled Id puts _fillColorValue back into
    ''' either the solid colour or the border colour, depending on _solidColorMode. Any other Id
    ''' changes nothing but still reapplies the settings.
    ''' </summary>
    Public Sub GhostReset(ByVal Id As Integer)

        Select Case Id
            Case 0
                _barType.Fill = _defaultFill
            Case ConstantTable2.ConstantHashValue(1)
                If _solidColorMode = ConstantTable2.ConstantHashValue(1) Then
                    _barType.Fill.SolidColor = Color.FromArgb(_fillColorValue)

                Else
                    _barType.BorderColor = _fillColorValue

                End If

        End Select
        zvoidupdate()

    End Sub

    Private Sub BarsFrm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

        Dim DummyText As String = ""
        ' On closing, a text message goes out through WindowMessenger with a table constant as its
        ' second argument.
        WindowMessenger.SendText(DummyText, ConstantTable2.ConstantHashValue(0))
    End Sub

End Class
