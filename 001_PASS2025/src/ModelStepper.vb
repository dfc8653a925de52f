''' <summary>
''' Reads one grid column into named row values without writing anything back to the grid. It
''' applies the same AllocationMode rules as ModelStateBuilder.ComputeRowValues, but to the rows at
''' hash keys 15 and 8 instead of 6 and 24. It forms complements of rows 1, 2 and 7 against
''' ConstantKeyValue(0) and resets status, mode and both limits.
''' </summary>
Friend Module ModelStepper
	Public Sub UpdateRowValues(ByRef status As Integer, _
ByRef mode As Integer, _
ByRef column As Integer, _
ByRef limitE As Double, _
ByRef limitF As Double, _
ByRef value1 As Double, _
ByRef value2 As Double, _
ByRef complement1 As Double, _
ByRef complement2 As Double, _
ByRef value12 As Double, _
ByRef value7 As Double, _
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
		' complement1 and complement2 are ConstantKeyValue(0) minus the row 1 and row 2 values,
		' read before any row-value selection.
		complement1 = ConstantTable2.ConstantKeyValue(0) - value1
		complement2 = ConstantTable2.ConstantKeyValue(0) - value2
		value12 = grid(ConstantTable2.ConstantHashValue(12), column)
		value7 = grid(ConstantTable2.ConstantHashValue(7), column)
		selector = inputs.AllocationMode

		' An AllocationMode value outside 0 to 2 leaves rounded and spread unchanged from their incoming
		' values.
		Select Case selector
			Case 0
				' Modes 0 and 1 clamp rounded to ConstantKeyValue(0) before mode 1 multiplies it
				' by the row-8 value, so the clamp also shapes spread.
				rounded = NumericHelpers.RoundHalfAway(grid(ConstantTable2.ConstantHashValue(15), column))
				If rounded < ConstantTable2.ConstantKeyValue(0) Then rounded = ConstantTable2.ConstantKeyValue(0)
				spread = NumericHelpers.RoundHalfAway(grid(ConstantTable2.ConstantHashValue(8), column))
			Case 1
				rounded = NumericHelpers.RoundHalfAway(grid(ConstantTable2.ConstantHashValue(15), column))
				If rounded < ConstantTable2.ConstantKeyValue(0) Then rounded = ConstantTable2.ConstantKeyValue(0)
				spread = Math.Abs(NumericHelpers.RoundHalfAway(rounded * grid(ConstantTable2.ConstantHashValue(8), column)))
			Case 2
				' Mode 2 rounds row 15, scales it by row 8 over ConstantKeyValue(10), rounds again
				' and takes the absolute value. spread is how far the unrounded row-15 value lies
				' from that result.
				rounded = Math.Abs(NumericHelpers.RoundHalfAway(NumericHelpers.RoundHalfAway(grid(ConstantTable2.ConstantHashValue(15), column)) * grid(ConstantTable2.ConstantHashValue(8), column) / ConstantTable2.ConstantKeyValue(10)))
				If rounded < ConstantTable2.ConstantKeyValue(0) Then rounded = ConstantTable2.ConstantKeyValue(0)
				spread = Math.Abs(grid(ConstantTable2.ConstantHashValue(15), column) - rounded)
		End Select

		' Applied after every mode, so a mode-0 spread rounded below ConstantKeyValue(0) is raised
		' to it.
		If spread < ConstantTable2.ConstantKeyValue(0) Then spread = ConstantTable2.ConstantKeyValue(0)
		complement = ConstantTable2.ConstantKeyValue(0) - value7
		limitE = ConstantTable2.ConstantKeyValue(9)
		limitF = ConstantTable2.ConstantKeyValue(9)
	End Sub

End Module
