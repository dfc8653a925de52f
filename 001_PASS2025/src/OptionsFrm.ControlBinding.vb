Imports System.ComponentModel
Imports GALVITRO

Partial Public Class OptionsFrm
	Inherits System.Windows.Forms.Form

	Dim CreatingDialog As Boolean

   ''' <summary>
   ''' Out-of-range values are replaced by the nearest bound. TheVariable gets the clamped control
   ''' value, not Value: with Minimum 1 and Maximum 10, a Value of 12 leaves both at 10. The handler
   ''' is attached before the assignment, so outside dialog creation the change raises
   ''' AnyValueChanged.
   ''' </summary>
   Private Sub ClampSpinBoxDouble(ByRef TheForm As SpinBoxNC, ByVal Value As Double, ByRef TheVariable As Double)

      'This sub ensures that the minimum and maximum values are enforced on the form.

      'Enable events
      If Not CreatingDialog Then AddHandler TheForm.ValueChanged, AddressOf AnyValueChanged

      'Make changes
      If Value < Convert.ToDouble(TheForm.Minimum) Then
         TheForm.Value = TheForm.Minimum
      ElseIf Value > Convert.ToDouble(TheForm.Maximum) Then
         TheForm.Value = TheForm.Maximum
      Else
         TheForm.Value = Value
      End If

      'Set the variable
      TheVariable = TheForm.Value

   End Sub

   ''' <summary>
   ''' Clamps the same way as the Double version. Minimum is tested first, so a Value below Minimum
   ''' never reaches the Maximum comparison.
   ''' </summary>
   Private Sub ClampSpinBoxInt(ByRef TheForm As SpinBoxNC, ByVal Value As Integer, ByRef TheVariable As Integer)

      'This sub ensures that the minimum and maximum values are enforced on the form.

      'Enable events
      If Not CreatingDialog Then AddHandler TheForm.ValueChanged, AddressOf AnyValueChanged

      'Make changes
      If Value >= TheForm.Minimum Then
         If Value <= TheForm.Maximum Then
            TheForm.Value = Value
         Else
            TheForm.Value = TheForm.Maximum
         End If
      Else
         TheForm.Value = TheForm.Minimum
      End If

      'Set the variable
      TheVariable = TheForm.Value

   End Sub

   Private Sub BindTextBox(ByVal TextBoxType As Integer, ByRef TheForm As TextBoxNC, ByVal Value As String, ByRef TheVar As String)

      'This sub updates the text on the form AND the variable
      'It also checks for events.

      If Not CreatingDialog Then
         ' Type 0 reacts only when focus leaves the box; the other type reacts to every text
         ' change.
         Select Case TextBoxType
            Case 0
               AddHandler TheForm.Leave, AddressOf NumericTextBoxChanged
            Case NumericConstants.ConstantHashValue(1)
               AddHandler TheForm.TextChanged, AddressOf NumericTextBoxChanged
         End Select
      End If

      'Update the textbox
      TheForm.Text = Value

      'Update the variable
      TheVar = Value

   End Sub

   Private Sub SetLabelText(ByRef TheForm As Label, ByVal Value As String, ByRef TheVar As String)

      'This sub updates the text on the form AND the variable

      'Update the label box
      TheForm.Text = Value

      'Update the variable
      TheVar = Value

   End Sub

   ''' <summary>
   ''' Color.FromArgb uses all 32 bits with alpha in the high byte, so a negative TheVariable is a
   ''' colour with alpha of 128 or more; -1 is opaque white.
   ''' </summary>
   Private Sub InitSplitButton(ByRef TheForm As SplitButton, ByRef TheVariable As Integer, ByRef TheColor As Color)

      'TheVariable is an integer because the value is compatible with other programs when it is a negative number.

      'Enable events
      If Not CreatingDialog Then
         AddHandler TheForm.ButtonClicked, AddressOf ButtonClickedNC
         AddHandler TheForm.CustomButtonClicked, AddressOf CustomButtonClickedNC
         AddHandler TheForm.GetWindowReady, AddressOf HandleWindowReady
      End If

      'Set the variable
      TheColor = Color.FromArgb(TheVariable)

      StyleApplier.SetButtonColor(-1, TheForm, TheColor)

   End Sub

   Private Sub HandleWindowReady(ByVal sender As Object, ByVal e As System.EventArgs)

      'This sub is needed to send color info to other windows so that the dialog stays open.
      Dim TheB As SplitButton
      TheB = CType(sender, SplitButton)
      StyleApplier.SendMessageToWindow(TheB)

   End Sub

   Private Sub UpdateBiaeEnabled()

      'This sub changes the STATE of the controls (disabled, enabled, colors, etc.)

      Label52.Enabled = (ComboBox532.SelectedIndex = 0)
      ' The label and its split button are always enabled or disabled together.
      SplitButton512.Enabled = Label52.Enabled

   End Sub

   Private Sub UpdateCheckBoundControls()

      'This sub changes the STATE of the controls (disabled, enabled, colors, etc.)

      Label60.Enabled = CheckBox62.Checked
      SplitButton61.Enabled = Label60.Enabled

   End Sub

   ''' <summary>
   ''' The Boolean test is compared with 0, which holds only when the test is False. So Label73 and
   ''' ComboBox74 are enabled when the selected index differs from the constant.
   ''' </summary>
   Private Sub UpdateDependentControls()

      'This sub changes the STATE of the controls (disabled, enabled, colors, etc.)

      Label73.Enabled = (ComboBox482.SelectedIndex = NumericConstants.ConstantHashValue(12)) = 0
      ComboBox74.Enabled = Label73.Enabled

   End Sub

   Private Sub HandleFormClosing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

      Dim result As String = ""
      WindowMessenger.SendText(result, 0)

   End Sub

   ''' <summary>
   ''' Text and font use the same scale factor, so the label is drawn at the size it shows. The
   ''' scaled value is formatted with no decimals.
   ''' </summary>
   Private Sub RefreshFontLabel()

      Label72.Text = StringTable.GetString(3268459) & TextFormatter.FormatValue(LayoutMetrics.GetScale(_intSettingThirty) * NumericConstants.ConstantScaleValue(9), 0) & StringTable.GetString(3268543)
      Label72.Font = LayoutMetrics.ScaleFont(FormRegistry.AppState.MainWindow.ReferenceLabel.Font, LayoutMetrics.GetScale(_intSettingThirty))

   End Sub

End Class
