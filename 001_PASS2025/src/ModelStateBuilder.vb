''' <summary>
''' Packs scalar parameters and per-index arrays into a LinearModelTypes.PowerSums record, and
''' separately reads one grid column into named row values. For that column, the way rounded and
''' spread are derived from the rows at hash keys 6 and 24 is chosen by inputs.AllocationMode. The
''' two routines share no state. FillBuffers only writes its target, while ComputeRowValues reads
''' the grid and, when EqualVariances is nonzero, also writes back into it.
''' </summary>
Friend Module ModelStateBuilder
	''' <summary>
	''' Every target array is reallocated without Preserve, so whatever the record held before is
	''' discarded. Each source array must hold indices 1 through count, and index 0 of every target
	''' array stays at its default.
	''' </summary>
	Public Sub FillBuffers(ByRef count As Integer, _
ByRef alpha As Double, _
ByRef n1 As Double, _
ByRef degrees As Double, _
ByRef s1 As Double, _
ByRef s2 As Double, _
ByRef shift As Double, _
ByRef scale As Double, _
ByRef moments() As Double, _
ByRef cumulants() As Double, _
ByRef sumsHigh() As Double, _
ByRef powers() As Double, _
ByRef lowA() As Double, _
ByRef lowB() As Double, _
ByRef sums() As Double, _
ByRef target As LinearModelTypes.PowerSums)

		Dim index As Integer
		Dim size As Integer
		' A count of zero or less still allocates arrays of size 1 (indices 0 and 1), so the
		' record never carries an unallocated array; the copy loop below then runs no times.
		If count > 0 Then
			size = count
		Else
			size = 1
		End If

		target.Count = count
		target.Alpha = alpha
		target.N1 = n1
		target.Df = degrees
		target.S1 = s1
		target.S2 = s2
		target.Shift = shift
		target.Scale = scale
		ReDim target.SumsLow(size)
		ReDim target.Moments(size)
		ReDim target.Cumulants(size)
		ReDim target.SumsHigh(size)
		ReDim target.Powers(size)
		ReDim target.Sums(size)

		For index = 1 To count
			target.Sums(index) = sums(index)
			' SumsLow is not copied but built as the element sum of lowA and lowB, e.g. 0.25 and
			' 0.5 at the same index give 0.75.
			target.SumsLow(index) = lowA(index) + lowB(index)
			target.Moments(index) = moments(index)
			target.Cumulants(index) = cumulants(index)
			target.Powers(index) = powers(index)
			target.SumsHigh(index) = sumsHigh(index)
		Next
	End Sub

	''' <summary>
	''' Reads rows 1 and 2 and the rows at hash keys 12, 7, 15 and 8 of the given column. Unlike the
	''' stepper routine, complement here comes from value8, not value7.
	''' </summary>
	Public Sub ComputeRowValues(ByRef status As Integer, _
ByRef mode As Integer, _
ByRef column As Integer, _
ByRef limitE As Double, _
ByRef limitF As Double, _
ByRef value1 As Double, _
ByRef value2 As Double, _
ByRef value12 As Double, _
ByRef value7 As Double, _
ByRef value15 As Double, _
ByRef value8 As Double, _
ByRef rounded As Double, _
ByRef spread As Double, _
ByRef grid(,) As Double, _
ByRef complement As Double, _
ByRef inputs As PassStructures.EquivalenceInputSet)

		Dim selector As Integer
		status = 0

		mode = 0
		value1 = grid(1, column)
		value2 = grid(2, column)
		value12 = grid(ConstantTable2.ConstantHashValue(12), column)

		' When EqualVariances is nonzero the row 12 value overwrites row 7 in the caller's grid, so later
		' readers of that column see the copied value.
		If inputs.EqualVariances <> 0 Then
			value7 = value12
			grid(ConstantTable2.ConstantHashValue(7), column) = value7
		Else
			value7 = grid(ConstantTable2.ConstantHashValue(7), column)
		End If

		value15 = grid(ConstantTable2.ConstantHashValue(15), column)
		value8 = grid(ConstantTable2.ConstantHashValue(8), column)
		selector = inputs.AllocationMode

		' Any other AllocationMode value leaves rounded and spread as they came in; only the clamp on spread
		' below still applies.
		Select Case selector
			' Mode 0 rounds the hash-key 6 and 24 rows independently. Only rounded is clamped
			' inside the case; a low spread is raised by the shared clamp after the Select.
			Case 0
				rounded = NumericHelpers.RoundHalfAway(grid(ConstantTable2.ConstantHashValue(6), column))
				If rounded < ConstantTable2.ConstantKeyValue(0) Then rounded = ConstantTable2.ConstantKeyValue(0)
				spread = NumericHelpers.RoundHalfAway(grid(ConstantTable2.ConstantHashValue(24), column))
			Case 1
				rounded = NumericHelpers.RoundHalfAway(grid(ConstantTable2.ConstantHashValue(6), column))
				If rounded < ConstantTable2.ConstantKeyValue(0) Then rounded = ConstantTable2.ConstantKeyValue(0)
				' Mode 1 multiplies the row-24 value by the already clamped rounded before
				' rounding, then takes the absolute value, so spread depends on the clamp just
				' above.
				spread = Math.Abs(NumericHelpers.RoundHalfAway(rounded * grid(ConstantTable2.ConstantHashValue(24), column)))
			Case 2
				' Mode 2 rounds the row-6 value, multiplies it by the row-24 value, divides by
				' ConstantKeyValue(10), rounds again and takes the absolute value. spread is then
				' the distance of the unrounded row-6 value from that result.
				rounded = Math.Abs(NumericHelpers.RoundHalfAway(NumericHelpers.RoundHalfAway(grid(ConstantTable2.ConstantHashValue(6), column)) * grid(ConstantTable2.ConstantHashValue(24), column) / ConstantTable2.ConstantKeyValue(10)))
				If rounded < ConstantTable2.ConstantKeyValue(0) Then rounded = ConstantTable2.ConstantKeyValue(0)
				spread = Math.Abs(grid(ConstantTable2.ConstantHashValue(6), column) - rounded)
		End Select

		' This clamp runs for every AllocationMode, including values that matched no case, so
		' spread never leaves below ConstantKeyValue(0).
		If spread < ConstantTable2.ConstantKeyValue(0) Then spread = ConstantTable2.ConstantKeyValue(0)
		complement = ConstantTable2.ConstantKeyValue(0) - value8
		limitE = ConstantTable2.ConstantKeyValue(9)
		limitF = ConstantTable2.ConstantKeyValue(9)
	End Sub

End Module
