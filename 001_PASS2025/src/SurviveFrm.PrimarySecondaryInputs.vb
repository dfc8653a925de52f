' Keeps two groups of linked text boxes in step with form fields: each group has two input boxes
' and a result box, and a mode field (_itemCount for the primary group, _rowCount for the
' secondary) decides which quantity is typed in and which is derived. Editing an input raises a
' TextChanged handler that, while _isInitialized is False, parses both boxes into fields, replaces
' low values with the ConstantKeyValue(9) sentinel, derives the missing field and writes it to the
' result box. The primary group derives by dividing or multiplying by _primaryC, while the
' secondary group runs ComputePowerCurve forwards or with a reciprocal exponent. The label, fill
' and display methods branch on the same mode fields, so each mode fixes which field each box
' holds.
Partial Public Class SurviveFrm
	Inherits Form

	''' <summary>
	''' Writes the default input texts for the current _itemCount; only Input11 differs between the
	''' two modes, and any other mode leaves both boxes untouched.
	''' </summary>
	Private Sub FillPrimaryTextBoxes()
		Dim defaultA As String = CStr(ConstantTable2.ConstantHashValue(1))
		Dim defaultB As String = CStr(ConstantTable2.ConstantKeyValue(407))
		Dim defaultC As String = CStr(ConstantTable2.ConstantHashValue(31))
		Dim mode As Integer = _itemCount
		Select Case mode
			Case 0
				' Setting Text raises TextChanged, so while _isInitialized is False each default
				' is parsed and a result is computed straight away.
				Input11.Text = defaultA
				Input12.Text = defaultC
			Case ConstantTable2.ConstantHashValue(1)
				Input11.Text = defaultB
				Input12.Text = defaultC
		End Select
	End Sub

	''' <summary>
	''' Recomputes only while _isInitialized is False; while it is True, edits to either box,
	''' including edits made by code, change no fields.
	''' </summary>
	Private Sub OnPrimaryInputChanged(sender As Object, e As EventArgs) Handles Input11.TextChanged, Input12.TextChanged
		If _isInitialized = False Then
			ReadPrimaryInputValues()
		End If
	End Sub

	''' <summary>
	''' The two label texts swap places with the mode, so the label beside Input11 always names the
	''' quantity being entered there; otherA and otherB are only aliases of textA and textB.
	''' </summary>
	Private Sub UpdatePrimaryLabels()
		Dim textA As String = StringTable.GetString(2669151)
		Dim textB As String = StringTable.GetString(2669241)
		Dim otherA As String = textA
		Dim otherB As String = textB
		Dim mode As Integer = _itemCount
		Select Case mode
			Case 0
				SetPrimaryLabelTexts(textA, otherB)
				' Input11 is written before Input12, so if _isInitialized is False the first
				' TextChanged reads the new Input11 together with the old Input12 text, and the
				' second read then corrects it.
				SetPrimaryFormattedValues(_primaryA, _primaryC)
			Case ConstantTable2.ConstantHashValue(1)
				SetPrimaryLabelTexts(textB, otherA)
				SetPrimaryFormattedValues(_primaryB, _primaryC)
		End Select
	End Sub

	Private Sub SetPrimaryLabelTexts(text1 As String, text2 As String)
		Label13.Text = text1
		Label11.Text = text2
	End Sub

	Private Sub SetPrimaryFormattedValues(value1 As Double, value2 As Double)
		' A field holding the ConstantKeyValue(9) sentinel is shown as empty text rather than a number.
		Input11.Text = If(value1 = ConstantTable2.ConstantKeyValue(9), "", Format(value1, FormatString))
		Input12.Text = If(value2 = ConstantTable2.ConstantKeyValue(9), "", Format(value2, FormatString))
	End Sub

	Private Sub ReadPrimaryInputValues()
		' _itemCount decides whether Input11 holds _primaryA (mode 0) or _primaryB (mode ConstantHashValue(1));
		' any other mode reads nothing but still clamps and redisplays.
		Select Case _itemCount
			Case 0
				_primaryA = NumericHelpers.ParseAndNormalize(Input11.Text)
				_primaryC = NumericHelpers.ParseAndNormalize(Input12.Text)
			Case ConstantTable2.ConstantHashValue(1)
				_primaryB = NumericHelpers.ParseAndNormalize(Input11.Text)
				_primaryC = NumericHelpers.ParseAndNormalize(Input12.Text)
		End Select
		' Values below ConstantKeyValue(5), including failed parses, become the ConstantKeyValue(9) sentinel, which the
		' display methods show as an empty box.
		If _primaryA < ConstantTable2.ConstantKeyValue(5) Then
			_primaryA = ConstantTable2.ConstantKeyValue(9)
		End If
		If _primaryB < ConstantTable2.ConstantKeyValue(5) Then
			_primaryB = ConstantTable2.ConstantKeyValue(9)
		End If
		If _primaryC < ConstantTable2.ConstantKeyValue(5) Then
			_primaryC = ConstantTable2.ConstantKeyValue(9)
		End If
		Select Case _itemCount
			Case 0
				' Resetting the derived field first means that a missing or clamped input leaves
				' Input10 empty instead of showing a result from earlier values.
				_primaryB = ConstantTable2.ConstantKeyValue(9)
				If (_primaryA = ConstantTable2.ConstantKeyValue(9)) = False And (_primaryC = ConstantTable2.ConstantKeyValue(9)) = False Then
					If _primaryC > ConstantTable2.ConstantKeyValue(5) Then
						' Dividing only when _primaryC is above ConstantKeyValue(5) avoids a zero or negative
						' divisor.
						_primaryB = _primaryA / _primaryC
					End If
				End If
			Case ConstantTable2.ConstantHashValue(1)
				_primaryA = ConstantTable2.ConstantKeyValue(9)
				If (_primaryB = ConstantTable2.ConstantKeyValue(9)) = False And (_primaryC = ConstantTable2.ConstantKeyValue(9)) = False Then
					' Multiplication is the inverse of mode 0's division: _primaryB of 2.5 times
					' _primaryC of 4 gives back 10, and with no divisor no extra guard on
					' _primaryC is needed.
					_primaryA = _primaryB * _primaryC
				End If
		End Select
		' The result box always shows the derived field, never the one just typed in.
		Select Case _itemCount
			Case 0
				ShowPrimaryResult(_primaryB)
			Case ConstantTable2.ConstantHashValue(1)
				ShowPrimaryResult(_primaryA)
		End Select
	End Sub

	Private Sub ShowPrimaryResult(value As Double)
		Input10.Text = If(value = ConstantTable2.ConstantKeyValue(9), "", Format(value, FormatString))
	End Sub

	''' <summary>
	''' Mirrors FillPrimaryTextBoxes for _rowCount; Input9 gets the same ConstantHashValue(31)
	''' default as Input12.
	''' </summary>
	Private Sub FillSecondaryTextBoxes()
		Dim defaultA As String = CStr(ConstantTable2.ConstantKeyValue(11))
		Dim defaultB As String = CStr(ConstantTable2.ConstantKeyValue(408))
		Dim defaultC As String = CStr(ConstantTable2.ConstantHashValue(31))
		Dim mode As Integer = _rowCount
		Select Case mode
			Case 0
				Input8.Text = defaultA
				Input9.Text = defaultC
			Case ConstantTable2.ConstantHashValue(1)
				Input8.Text = defaultB
				Input9.Text = defaultC
		End Select
	End Sub

	Private Sub OnSecondaryInputChanged(sender As Object, e As EventArgs) Handles Input8.TextChanged, Input9.TextChanged
		If _isInitialized = False Then
			ReadSecondaryInputValues()
		End If
	End Sub

	''' <summary>
	''' Same swap as UpdatePrimaryLabels, applied to Label10 and Label8 and to the secondary fields.
	''' </summary>
	Private Sub UpdateSecondaryLabels()
		Dim textA As String = StringTable.GetString(2669258)
		Dim textB As String = StringTable.GetString(2666922)
		Dim otherA As String = textA
		Dim otherB As String = textB
		Dim mode As Integer = _rowCount
		Select Case mode
			Case 0
				SetSecondaryLabelTexts(textA, otherB)
				SetSecondaryFormattedValues(_secondaryA, _secondaryC)
			Case ConstantTable2.ConstantHashValue(1)
				SetSecondaryLabelTexts(textB, otherA)
				SetSecondaryFormattedValues(_secondaryB, _secondaryC)
		End Select
	End Sub

	Private Sub SetSecondaryLabelTexts(text1 As String, text2 As String)
		Label10.Text = text1
		Label8.Text = text2
	End Sub

	Private Sub SetSecondaryFormattedValues(value1 As Double, value2 As Double)
		Input8.Text = If(value1 = ConstantTable2.ConstantKeyValue(9), "", Format(value1, FormatString))
		Input9.Text = If(value2 = ConstantTable2.ConstantKeyValue(9), "", Format(value2, FormatString))
	End Sub

	''' <summary>
	''' Follows the same read, clamp, derive and show order as ReadPrimaryInputValues, so a field
	''' left out of range never reaches ComputePowerCurve.
	''' </summary>
	Private Sub ReadSecondaryInputValues()
		Select Case _rowCount
			Case 0
				_secondaryA = NumericHelpers.ParseAndNormalize(Input8.Text)
				_secondaryC = NumericHelpers.ParseAndNormalize(Input9.Text)
			Case ConstantTable2.ConstantHashValue(1)
				_secondaryB = NumericHelpers.ParseAndNormalize(Input8.Text)
				_secondaryC = NumericHelpers.ParseAndNormalize(Input9.Text)
		End Select
		If _secondaryA < ConstantTable2.ConstantKeyValue(5) Then
			_secondaryA = ConstantTable2.ConstantKeyValue(9)
		End If
		If _secondaryB < ConstantTable2.ConstantKeyValue(5) Then
			_secondaryB = ConstantTable2.ConstantKeyValue(9)
		End If
		If _secondaryC < ConstantTable2.ConstantKeyValue(5) Then
			_secondaryC = ConstantTable2.ConstantKeyValue(9)
		End If
		Select Case _rowCount
			Case 0
				_secondaryB = ConstantTable2.ConstantKeyValue(9)
				If (_secondaryA = ConstantTable2.ConstantKeyValue(9)) = False And (_secondaryC = ConstantTable2.ConstantKeyValue(9)) = False Then
					If _secondaryC > ConstantTable2.ConstantKeyValue(5) Then
						' Here _secondaryC is the exponent and _secondaryA the proportion, so
						' within range the result is ConstantKeyValue(0) minus
						' (ConstantKeyValue(0) minus _secondaryA) raised to
						' ConstantKeyValue(0)/_secondaryC.
						_secondaryB = ComputePowerCurve(_secondaryC, _secondaryA)
					End If
				End If
			Case ConstantTable2.ConstantHashValue(1)
				_secondaryA = ConstantTable2.ConstantKeyValue(9)
				If (_secondaryB = ConstantTable2.ConstantKeyValue(9)) = False And (_secondaryC = ConstantTable2.ConstantKeyValue(9)) = False AndAlso _secondaryC > ConstantTable2.ConstantKeyValue(5) Then
					' Passes the reciprocal of _secondaryC as the exponent, so this mode runs the
					' curve in the reverse direction from mode 0; the guard keeps that divisor
					' above ConstantKeyValue(5).
					_secondaryA = ComputePowerCurve(ConstantTable2.ConstantKeyValue(0) / _secondaryC, _secondaryB)
				End If
		End Select
		Select Case _rowCount
			Case 0
				ShowSecondaryResult(_secondaryB)
			Case ConstantTable2.ConstantHashValue(1)
				ShowSecondaryResult(_secondaryA)
		End Select
	End Sub

	Private Sub ShowSecondaryResult(value As Double)
		Input7.Text = If(value = ConstantTable2.ConstantKeyValue(9), "", Format(value, FormatString))
	End Sub

	''' <summary>
	''' Default filling runs last, so for either known mode the input boxes end up holding the
	''' defaults, and their TextChanged events recompute both results when _isInitialized is False.
	''' </summary>
	Private Sub OnRefreshRequested(sender As Object, e As EventArgs) Handles bhgx.Click
		ShowInputValues()
		UpdateLabels()
		FillPrimaryTextBoxes()
		FillSecondaryTextBoxes()
	End Sub

	''' <summary>
	''' Maps a proportion through the exponent curve; the branches pin the result to ConstantKeyValue(5) or
	''' ConstantKeyValue(0) whenever the power term would have an out-of-range base or a divisor at or below
	''' ConstantKeyValue(5).
	''' </summary>
	Private Function ComputePowerCurve(exponent As Double, proportion As Double) As Double
		Dim result As Double
		' A non-positive exponent would make ConstantKeyValue(0)/exponent divide by zero or flip
		' sign, so the result becomes a step: ConstantKeyValue(5) for proportions at or below that
		' bound and ConstantKeyValue(0) above it.
		If exponent <= ConstantTable2.ConstantKeyValue(5) Then
			If proportion <= ConstantTable2.ConstantKeyValue(5) Then
				result = ConstantTable2.ConstantKeyValue(5)
			Else
				result = ConstantTable2.ConstantKeyValue(0)
			End If
		ElseIf proportion <= ConstantTable2.ConstantKeyValue(5) Then
			result = ConstantTable2.ConstantKeyValue(5)
		ElseIf proportion >= ConstantTable2.ConstantKeyValue(0) Then
			result = ConstantTable2.ConstantKeyValue(0)
		Else
			' Both bounds hold here, so the base is positive and the power term is a real number.
			result = ConstantTable2.ConstantKeyValue(0) - (ConstantTable2.ConstantKeyValue(0) - proportion) ^ (ConstantTable2.ConstantKeyValue(0) / exponent)
		End If
		Return result
	End Function

	''' <summary>
	''' Being a Structure, it is copied on assignment, so changing a copy's fields does not change
	''' the original.
	''' </summary>
	Public Structure SurvFrmType
		Public H1 As Double
		Public H2 As Double
		Public M1 As Double
		Public M2 As Double
		Public MST1 As Double
		Public MST2 As Double
		Public S1 As Double
		Public S2 As Double
		Public HR12 As Double
		Public HR21 As Double
		Public MR12 As Double
		Public MR21 As Double
		Public T0 As Double
		Public Init As Boolean
		Public Recalc As Boolean
		Public NumUnits As Double
		Public PropMain As Double
		Public PropSub As Double
		Public RateMain As Double
		Public RateSub As Double
	End Structure

End Class
