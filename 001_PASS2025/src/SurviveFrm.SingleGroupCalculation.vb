' Runs a calculator window that turns one chosen input (a hazard rate, a surviving fraction, a
' dying fraction or a median time) plus an elapsed time into the other three quantities, using an
' exponential survival model. Editing either entry box calls RecalculateSurvival. It parses the
' entries, replaces out-of-range values with a shared marker value, derives the remaining
' quantities and passes them to ShowResults. _calcMode decides which quantity is the input in
' ShowInputValues, UpdateDisplay and RecalculateSurvival alike, so all three must agree on the
' meaning of modes 0 to 3. A second group of boxes is filled by UpdateLabels according to
' _labelMode and feeds Recalculate, while the splitter and resize handlers keep the settings tabs
' fitted to their panel.
Imports System.ComponentModel

Partial Public Class SurviveFrm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ObsFrmDown gates HandleSplitterMoved. MinHeight caps the splitter distance, and FrmHeight
    ''' holds the distance last passed to SplitterResize.
    ''' </summary>
    Dim ObsFrmDown As Boolean
    Dim FrmHeight, MinHeight As Integer
    Dim cSngl(0) As System.Windows.Forms.TextBox
    Dim _calcMode As Integer = 0
    ''' <summary>
    ''' Pattern passed to Format for every number shown in the entry and result boxes.
    ''' </summary>
    Dim FormatString As String = StringTable.GetText(2642917)
    ''' <summary>
    ''' These derived quantities use ConstantKeyValue(9) as a "no value" marker, which ShowTwoValues
    ''' and ShowResults display as an empty box.
    ''' </summary>
    Dim _survivalFraction As Double
    Dim _mortalityFraction As Double
    Dim _medianSurvival As Double
    ''' <summary>
    ''' Selects one of eight presets in UpdateLabels. Any value outside 0 to 7 leaves those boxes
    ''' unchanged.
    ''' </summary>
    Dim _labelMode As Integer = 0
    Dim _itemCount As Integer = 0
    Dim _rowCount As Integer = 0

    Public Sub New()
        InitializeComponent()
        ' With a manual start position the form opens at whatever Location it is given, rather
        ' than at a position Windows picks.
        Me.StartPosition = FormStartPosition.Manual
    End Sub

    Private Sub HandleFormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Unchecks the window-menu entry keyed by this form's hash, so the menu shows the window
        ' as closed.
        GlobalState.WindMenuItems(NumericConstants.ConstantHashValue(297)).Checked = 0
        FormReferenceHelper.ShowLogFrm()
    End Sub

    Private Sub ShowHelp(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.HelpButtonClicked
        Dim RefStr As String = ""
        WindowMessenger.SendText(RefStr, 0)
    End Sub

    ''' <summary>
    ''' Re-applies the stored splitter height first, then sizes the tab control to the detail
    ''' panel's inner area, minus its padding on each side.
    ''' </summary>
    Private Sub ResizeTabControl(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        WindowHelpers.SplitterResize(FrmHeight, ContentSplitter)
        SettingsTabs.Width = DetailPanel.Width - DetailPanel.Padding.Left - DetailPanel.Padding.Right
        SettingsTabs.Height = DetailPanel.Height - DetailPanel.Padding.Top - DetailPanel.Padding.Bottom
        SettingsTabs.Refresh()
    End Sub

    Private Sub CloseForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' SelVar(0) holds the number of registered entries and slots 1 onward hold hashes, which is
    ''' why the scan starts at 1. A second click while this form is already registered does nothing.
    ''' </summary>
    Private Sub TrackItem(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonWorksheet.Click
        Dim k, j As Integer

        j = 0
        For k = 1 To GlobalState.SelVar.Length - 1
            If NumericConstants.ConstantHashValue(297) = GlobalState.SelVar(k) Then
                j = 1
                Exit For
            End If
        Next k
        If j = 0 Then
            ' ReDim to an upper bound equal to the old length adds exactly one slot. For example,
            ' length 3 (count 2) becomes length 4, the count becomes 3 and the hash goes into
            ' index 3.
            ReDim Preserve GlobalState.SelVar(GlobalState.SelVar.Length)
            GlobalState.SelVar(0) += 1
            GlobalState.SelVar(GlobalState.SelVar.Length - 1) = NumericConstants.ConstantHashValue(297)
            FormReferenceHelper.WorksheetFormLoad()
        End If
    End Sub

    Private Sub ShowInfo(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHelp.Click
        Dim RefStr As String = "Mortality Menu"
        WindowMessenger.SendText(RefStr, 0)
    End Sub

    Private Sub HandleSplitterMoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles ContentSplitter.SplitterMoved
        If ObsFrmDown Then
            If ContentSplitter.SplitterDistance > MinHeight Then ContentSplitter.SplitterDistance = MinHeight
            FrmHeight = ContentSplitter.SplitterDistance
            WindowHelpers.SplitterResize(FrmHeight, ContentSplitter)
            SettingsTabs.Width = DetailPanel.Width - DetailPanel.Padding.Left - DetailPanel.Padding.Right
            SettingsTabs.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Seeds the entry boxes with a default for the current mode. Elapsed time is always "1".
    ''' Setting Text raises TextChanged, so this also triggers a recalculation while _isInitialized
    ''' is False.
    ''' </summary>
    Private Sub ShowInputValues()
        Dim Val0, Val1, Val2, Val3, TimeVal As String

        Val0 = CStr(1)
        Val1 = CStr(NumericConstants.ConstantKeyValue(400))
        Val2 = CStr(NumericConstants.ConstantKeyValue(401))
        Val3 = CStr(NumericConstants.ConstantKeyValue(402))
        TimeVal = CStr(1)
        Select Case _calcMode
            Case 0
                TitleTextBox.Text = Val0
                ValueTextBox.Text = TimeVal
            Case 1
                TitleTextBox.Text = Val1
                ValueTextBox.Text = TimeVal
            Case 2
                TitleTextBox.Text = Val2
                ValueTextBox.Text = TimeVal
            Case 3
                TitleTextBox.Text = Val3
                ValueTextBox.Text = TimeVal
        End Select
    End Sub

    ''' <summary>
    ''' Recalculates on every keystroke in either entry box, but only while _isInitialized is False.
    ''' </summary>
    Private Sub HandleActivated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TitleTextBox.TextChanged, ValueTextBox.TextChanged
        If Not _isInitialized Then
            RecalculateSurvival()
        End If
    End Sub

    ''' <summary>
    ''' Sets the captions for the current mode. The caption for the chosen input goes to the main
    ''' label, and the captions of the other three modes fill the remaining labels in a fixed order.
    ''' </summary>
    Private Sub UpdateDisplay()
        Dim Str0, Str1, Str2, Str3, Cap0, Cap1 As String
        Dim Alt0, Alt1, Alt2, Alt3 As String

        Str0 = StringTable.GetText(2664282)
        Str1 = StringTable.GetText(2663338)
        Str2 = StringTable.GetText(2663129)
        Str3 = StringTable.GetText(2663224)
        Cap0 = StringTable.GetText(2663408)
        Cap1 = StringTable.GetText(2663117)
        Alt0 = Str0
        Alt1 = Str1
        Alt2 = Str2
        Alt3 = Str3
        Select Case _calcMode
            Case 0
                SetLabelTexts(Str0, Cap0, Alt1, Alt2, Alt3)
                ShowTwoValues(_hazardRate, _elapsedTime)
            Case 1
                SetLabelTexts(Str1, Cap1, Alt0, Alt2, Alt3)
                ShowTwoValues(_survivalFraction, _elapsedTime)
            Case 2
                SetLabelTexts(Str2, Cap1, Alt0, Alt1, Alt3)
                ShowTwoValues(_mortalityFraction, _elapsedTime)
            Case 3
                SetLabelTexts(Str3, Cap0, Alt0, Alt1, Alt2)
                ShowTwoValues(_medianSurvival, _elapsedTime)
        End Select
    End Sub

    Private Sub SetLabelTexts(ByVal caption As String, ByVal heading As String, ByVal valueHeading As String, ByVal titleCaption As String, ByVal valueCaption As String)
        OptionsCaptionLabel.Text = caption
        OptionsHeadingLabel.Text = heading
        ValueHeadingLabel.Text = valueHeading
        TitleCaptionLabel.Text = titleCaption
        ValueCaptionLabel.Text = valueCaption
    End Sub

    Private Sub ShowTwoValues(ByVal firstValue As Double, ByVal secondValue As Double)
        ' The marker value shows as an empty box, so a missing or rejected quantity never appears
        ' as a number.
        TitleTextBox.Text = If(firstValue = NumericConstants.ConstantKeyValue(9), "", Format(firstValue, FormatString))
        ValueTextBox.Text = If(secondValue = NumericConstants.ConstantKeyValue(9), "", Format(secondValue, FormatString))
    End Sub

    ''' <summary>
    ''' The Select below reads only the input box that belongs to the current mode. The other stored
    ''' quantities keep their earlier values until the reset that follows.
    ''' </summary>
    Private Sub RecalculateSurvival()
        Select Case _calcMode
            Case 0
                _hazardRate = NumericHelpers.ParseAndNormalize(TitleTextBox.Text)
                _elapsedTime = NumericHelpers.ParseAndNormalize(ValueTextBox.Text)
            Case 1
                _survivalFraction = NumericHelpers.ParseAndNormalize(TitleTextBox.Text)
                _elapsedTime = NumericHelpers.ParseAndNormalize(ValueTextBox.Text)
            Case 2
                _mortalityFraction = NumericHelpers.ParseAndNormalize(TitleTextBox.Text)
                _elapsedTime = NumericHelpers.ParseAndNormalize(ValueTextBox.Text)
            Case 3
                _medianSurvival = NumericHelpers.ParseAndNormalize(TitleTextBox.Text)
                _elapsedTime = NumericHelpers.ParseAndNormalize(ValueTextBox.Text)
        End Select

        ' Range checks run before any derivation, so an invalid entry becomes the marker and the
        ' derived boxes stay empty. Rate, median and time must not fall below ConstantKeyValue(5),
        ' and the two fractions must lie between ConstantKeyValue(5) and ConstantKeyValue(0).
        If _hazardRate < NumericConstants.ConstantKeyValue(5) Then
            _hazardRate = NumericConstants.ConstantKeyValue(9)
        End If
        If _survivalFraction < NumericConstants.ConstantKeyValue(5) Or _survivalFraction > NumericConstants.ConstantKeyValue(0) Then
            _survivalFraction = NumericConstants.ConstantKeyValue(9)
        End If
        If _mortalityFraction < NumericConstants.ConstantKeyValue(5) Or _mortalityFraction > NumericConstants.ConstantKeyValue(0) Then
            _mortalityFraction = NumericConstants.ConstantKeyValue(9)
        End If
        If _medianSurvival < NumericConstants.ConstantKeyValue(5) Then
            _medianSurvival = NumericConstants.ConstantKeyValue(9)
        End If
        If _elapsedTime < NumericConstants.ConstantKeyValue(5) Then
            _elapsedTime = NumericConstants.ConstantKeyValue(9)
        End If

        ' Each case first marks its three outputs as absent, so results from an earlier input or
        ' mode never carry over when the new input cannot be used.
        Select Case _calcMode
            Case 0
                _survivalFraction = NumericConstants.ConstantKeyValue(9)
                _mortalityFraction = NumericConstants.ConstantKeyValue(9)
                _medianSurvival = NumericConstants.ConstantKeyValue(9)
                If (_hazardRate = NumericConstants.ConstantKeyValue(9)) = False And (_elapsedTime = NumericConstants.ConstantKeyValue(9)) = False Then
                    ' The strict comparisons reject entries that sit exactly on the lower bound,
                    ' even though the range check above lets them through.
                    If _hazardRate > NumericConstants.ConstantKeyValue(5) And _elapsedTime > NumericConstants.ConstantKeyValue(5) Then
                        _medianSurvival = -Math.Log(NumericConstants.ConstantKeyValue(11)) / _hazardRate
                        ' Survival is exp(-rate × time). For example, rate 0.1 and time 10 give
                        ' exp(-1) ≈ 0.368.
                        _survivalFraction = Math.Exp(-_hazardRate * _elapsedTime)
                        _mortalityFraction = NumericConstants.ConstantKeyValue(0) - _survivalFraction
                    End If
                End If
            Case 1
                _hazardRate = NumericConstants.ConstantKeyValue(9)
                _mortalityFraction = NumericConstants.ConstantKeyValue(9)
                _medianSurvival = NumericConstants.ConstantKeyValue(9)
                If (_survivalFraction = NumericConstants.ConstantKeyValue(9)) = False And (_elapsedTime = NumericConstants.ConstantKeyValue(9)) = False Then
                    ' The fraction must lie strictly between the two bounds. Boundary entries pass
                    ' the inclusive check above but produce no results.
                    If _survivalFraction > NumericConstants.ConstantKeyValue(5) And _survivalFraction < NumericConstants.ConstantKeyValue(0) And _elapsedTime > NumericConstants.ConstantKeyValue(5) Then
                        ' This inverts the mode-0 formula. A survival of exp(-1) ≈ 0.368 at time
                        ' 10 gives a rate of 0.1.
                        _hazardRate = -Math.Log(_survivalFraction) / _elapsedTime
                        _mortalityFraction = NumericConstants.ConstantKeyValue(0) - _survivalFraction
                        ' The median divides by the rate, so it is computed only when the rate
                        ' differs from ConstantKeyValue(5). Otherwise the median stays blank.
                        If _hazardRate <> NumericConstants.ConstantKeyValue(5) Then
                            _medianSurvival = -Math.Log(NumericConstants.ConstantKeyValue(11)) / _hazardRate
                        End If
                    End If
                End If
            Case 2
                _hazardRate = NumericConstants.ConstantKeyValue(9)
                _survivalFraction = NumericConstants.ConstantKeyValue(9)
                _medianSurvival = NumericConstants.ConstantKeyValue(9)
                If (_mortalityFraction = NumericConstants.ConstantKeyValue(9)) = False And (_elapsedTime = NumericConstants.ConstantKeyValue(9)) = False Then
                    If _mortalityFraction > NumericConstants.ConstantKeyValue(5) And _mortalityFraction < NumericConstants.ConstantKeyValue(0) And _elapsedTime > NumericConstants.ConstantKeyValue(5) Then
                        ' Survival is recovered from the mortality fraction first, and the rest
                        ' then follows the same path as mode 1.
                        _survivalFraction = NumericConstants.ConstantKeyValue(0) - _mortalityFraction
                        _hazardRate = -Math.Log(_survivalFraction) / _elapsedTime
                        If _hazardRate <> NumericConstants.ConstantKeyValue(5) Then
                            _medianSurvival = -Math.Log(NumericConstants.ConstantKeyValue(11)) / _hazardRate
                        End If
                    End If
                End If
            Case 3
                _hazardRate = NumericConstants.ConstantKeyValue(9)
                _survivalFraction = NumericConstants.ConstantKeyValue(9)
                _mortalityFraction = NumericConstants.ConstantKeyValue(9)
                If (_medianSurvival = NumericConstants.ConstantKeyValue(9)) = False And (_elapsedTime = NumericConstants.ConstantKeyValue(9)) = False Then
                    If _medianSurvival > NumericConstants.ConstantKeyValue(5) And _elapsedTime > NumericConstants.ConstantKeyValue(5) Then
                        ' This inverts the median formula used in modes 0 to 2, so that the rate
                        ' reproduces the entered median.
                        _hazardRate = -Math.Log(NumericConstants.ConstantKeyValue(11)) / _medianSurvival
                        _survivalFraction = Math.Exp(-_hazardRate * _elapsedTime)
                        _mortalityFraction = NumericConstants.ConstantKeyValue(0) - _survivalFraction
                    End If
                End If
        End Select

        ' The three result boxes always show the non-input quantities in the fixed order rate,
        ' survival, mortality, median, with the input skipped.
        Select Case _calcMode
            Case 0
                ShowResults(_survivalFraction, _mortalityFraction, _medianSurvival)
            Case 1
                ShowResults(_hazardRate, _mortalityFraction, _medianSurvival)
            Case 2
                ShowResults(_hazardRate, _survivalFraction, _medianSurvival)
            Case 3
                ShowResults(_hazardRate, _survivalFraction, _mortalityFraction)
        End Select
    End Sub

    Private Sub ShowResults(ByVal firstValue As Double, ByVal secondValue As Double, ByVal thirdValue As Double)
        RightInputBox.Text = If(firstValue = NumericConstants.ConstantKeyValue(9), "", Format(firstValue, FormatString))
        LeftInputBox.Text = If(secondValue = NumericConstants.ConstantKeyValue(9), "", Format(secondValue, FormatString))
        ValueInputBox.Text = If(thirdValue = NumericConstants.ConstantKeyValue(9), "", Format(thirdValue, FormatString))
    End Sub

    ''' <summary>
    ''' Fills the second group of boxes from a preset chosen by _labelMode. Input6 receives "1" in
    ''' every case, and only the first two boxes vary between presets.
    ''' </summary>
    Private Sub UpdateLabels()
        Dim V0, V1, V2, V3, V4, V5, V6, V7, V8, V9, V10 As String

        V0 = CStr(1)
        V1 = CStr(NumericConstants.ConstantKeyValue(11))
        V2 = CStr(NumericConstants.ConstantKeyValue(400))
        V3 = CStr(NumericConstants.ConstantKeyValue(403))
        V4 = CStr(NumericConstants.ConstantKeyValue(401))
        V5 = CStr(NumericConstants.ConstantKeyValue(404))
        V6 = CStr(NumericConstants.ConstantKeyValue(402))
        V7 = CStr(NumericConstants.ConstantKeyValue(405))
        V8 = CStr(1)
        V9 = CStr(NumericConstants.ConstantKeyValue(11))
        V10 = CStr(NumericConstants.ConstantKeyValue(406))
        Select Case _labelMode
            Case 0
                SecondFooterBoxOne.Text = V0
                SecondFooterBoxTwo.Text = V1
                Input6.Text = V8
            Case 1
                SecondFooterBoxOne.Text = V2
                SecondFooterBoxTwo.Text = V3
                Input6.Text = V8
            Case 2
                SecondFooterBoxOne.Text = V4
                SecondFooterBoxTwo.Text = V5
                Input6.Text = V8
            Case 3
                SecondFooterBoxOne.Text = V6
                SecondFooterBoxTwo.Text = V7
                Input6.Text = V8
            Case 4
                SecondFooterBoxOne.Text = V9
                SecondFooterBoxTwo.Text = V0
                Input6.Text = V8
            Case 5
                SecondFooterBoxOne.Text = V9
                SecondFooterBoxTwo.Text = V1
                Input6.Text = V8
            Case 6
                SecondFooterBoxOne.Text = V10
                SecondFooterBoxTwo.Text = V4
                Input6.Text = V8
            Case 7
                SecondFooterBoxOne.Text = V10
                SecondFooterBoxTwo.Text = V5
                Input6.Text = V8
        End Select
    End Sub

    ''' <summary>
    ''' Mirrors HandleActivated for the second group of boxes. Any edit calls Recalculate unless
    ''' _isInitialized is True.
    ''' </summary>
    Private Sub HandleValidated(ByVal sender As Object, ByVal e As System.EventArgs) Handles SecondFooterBoxOne.TextChanged, SecondFooterBoxTwo.TextChanged, Input6.TextChanged
        If Not _isInitialized Then
            Recalculate()
        End If
    End Sub
End Class
