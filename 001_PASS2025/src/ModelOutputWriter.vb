''' <summary>
''' Copies one grid column into the caller's variables: rows 1 and 2, and the rows that
''' ConstantHashValue gives for 12, 7 and 15, flooring the last with Int (so 3.7 gives 3 and -2.5
''' gives -3). complement is ConstantKeyValue(0) minus value7, and status, mode and both limits are
''' reset on every call.
''' </summary>
Friend Module ModelOutputWriter
	Public Sub WriteOutputRow(ByRef status As Integer, _
ByRef mode As Integer, _
ByRef column As Integer, _
ByRef limitE As Double, _
ByRef limitF As Double, _
ByRef value1 As Double, _
ByRef value2 As Double, _
ByRef value12 As Double, _
ByRef value7 As Double, _
ByRef value15 As Double, _
ByRef grid(,) As Double, _
ByRef complement As Double, _
ByRef inputs As PassStructures.EquivalenceInputSet)

		status = 0

		mode = 0
		value1 = grid(1, column)
		value2 = grid(2, column)
		value12 = grid(ConstantTable2.ConstantHashValue(12), column)
		value7 = grid(ConstantTable2.ConstantHashValue(7), column)
		value15 = Int(grid(ConstantTable2.ConstantHashValue(15), column))
		complement = ConstantTable2.ConstantKeyValue(0) - value7
		limitE = ConstantTable2.ConstantKeyValue(9)
		limitF = ConstantTable2.ConstantKeyValue(9)
	End Sub

End Module
