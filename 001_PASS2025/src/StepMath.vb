' Splits a total and a factor into two group sizes under three allocation rules. Outside mode 0,
' it then replaces them with sizes adjusted by the spread between value1 and value2.
' ComputeNextStepExact rounds with NumericHelpers.RoundHalfAway, while ComputeNextStepTruncated
' rounds positive values up through Math.Abs(Int(-x)) and uses total unrounded wherever it takes
' it directly. In mode 0 the sizes are copied to initial1 and initial2; otherwise initial1 and
' initial2 hold the unadjusted split.
#Region "CUSUM_CURVES"
Module StepMath
	Public Sub ComputeNextStepExact(ByRef mode As Integer, ByRef reserved As Integer, ByRef allocation As Integer, ByRef total As Double, ByRef value1 As Double, ByRef value2 As Double, ByRef factor As Double, ByRef size1 As Double, ByRef size2 As Double, ByRef initial1 As Double, ByRef initial2 As Double)

		Dim spread As Double
		Dim sizeRatio As Double

		If mode = 0 Then
			' Allocation 0 uses total and factor as the two sizes, 1 treats factor as a multiplier
			' on the first size, and 2 gives the first group the factor share of
			' ConstantKeyValue(10) and the second the rest. Any other allocation keeps size1 and
			' size2 as passed in.
			Select Case allocation
				Case 0
					size1 = NumericHelpers.RoundHalfAway(total)
					If size1 < ConstantTable2.ConstantKeyValue(0) Then size1 = ConstantTable2.ConstantKeyValue(0)
					size2 = NumericHelpers.RoundHalfAway(factor)
				Case 1
					size1 = NumericHelpers.RoundHalfAway(total)
					If size1 < ConstantTable2.ConstantKeyValue(0) Then size1 = ConstantTable2.ConstantKeyValue(0)
					size2 = Math.Abs(NumericHelpers.RoundHalfAway(size1 * factor))
				Case 2
					size1 = Math.Abs(NumericHelpers.RoundHalfAway(NumericHelpers.RoundHalfAway(total * factor / ConstantTable2.ConstantKeyValue(10))))
					If size1 < ConstantTable2.ConstantKeyValue(0) Then size1 = ConstantTable2.ConstantKeyValue(0)
					size2 = Math.Abs(NumericHelpers.RoundHalfAway(total - size1))
			End Select
			If size2 < ConstantTable2.ConstantKeyValue(0) Then size2 = ConstantTable2.ConstantKeyValue(0)
			initial1 = size1
			initial2 = size2
			Exit Sub
		End If

		If allocation = 0 Then
			initial1 = NumericHelpers.RoundHalfAway(total)
			size2 = NumericHelpers.RoundHalfAway(factor)
			' The replacement happens before sizeRatio is formed, so the adjustment below never
			' works from a second size at or below ConstantKeyValue(5).
			If size2 <= ConstantTable2.ConstantKeyValue(5) Then size2 = ConstantTable2.ConstantKeyValue(0)

			sizeRatio = size2 / total
			initial2 = NumericHelpers.RoundHalfAway(size2)
		Else
			If allocation = ConstantTable2.ConstantHashValue(1) Then
				initial1 = NumericHelpers.RoundHalfAway(total)
				sizeRatio = factor
				initial2 = Math.Abs(NumericHelpers.RoundHalfAway(initial1 * sizeRatio))
				If initial2 < ConstantTable2.ConstantKeyValue(0) Then initial2 = ConstantTable2.ConstantKeyValue(0)
			Else
				' Any allocation other than 0 and ConstantHashValue(1) lands here, including
				' values the mode-0 Select skips.
				initial1 = NumericHelpers.RoundHalfAway(total * factor / ConstantTable2.ConstantKeyValue(10))

				sizeRatio = (ConstantTable2.ConstantKeyValue(10) - factor) / factor
				initial2 = Math.Abs(NumericHelpers.RoundHalfAway(initial1 * sizeRatio))
				If initial2 < ConstantTable2.ConstantKeyValue(0) Then initial2 = ConstantTable2.ConstantKeyValue(0)
			End If

		End If


		' Only the distance between value1 and value2 matters, so their order does not. At or
		' below ConstantKeyValue(5) the spread is left out of the divisor entirely.
		spread = Math.Abs(value2 - value1)
		If spread > ConstantTable2.ConstantKeyValue(5) Then
			size1 = total - (sizeRatio + ConstantTable2.ConstantKeyValue(0)) / (ConstantTable2.ConstantKeyValue(8) * sizeRatio * spread)
		Else
			size1 = total - (sizeRatio + ConstantTable2.ConstantKeyValue(0)) / (ConstantTable2.ConstantKeyValue(8) * sizeRatio)
		End If
		' Squaring and dividing by total gives total*(1 - d/total)^2, where d is the term
		' subtracted above. size2 then follows from size1 and sizeRatio, not from initial2.
		size1 = Math.Abs(NumericHelpers.RoundHalfAway(size1 * size1 / total))
		If size1 < ConstantTable2.ConstantKeyValue(0) Then size1 = ConstantTable2.ConstantKeyValue(0)
		size2 = Math.Abs(NumericHelpers.RoundHalfAway(size1 * sizeRatio))
		If size2 < ConstantTable2.ConstantKeyValue(0) Then size2 = ConstantTable2.ConstantKeyValue(0)
	End Sub

    Public Sub ComputeNextStepTruncated(ByRef mode As Integer, ByRef reserved As Integer, ByRef allocation As Integer, ByRef total As Double, ByRef value1 As Double, ByRef value2 As Double, ByRef factor As Double, ByRef size1 As Double, ByRef size2 As Double, ByRef initial1 As Double, ByRef initial2 As Double)

        Dim spread As Double
        Dim sizeRatio As Double

        If mode = 0 Then
            Select Case allocation
                Case 0
                    ' Allocations 0 and 1 take total unrounded as size1, and allocation 0 also
                    ' takes factor unrounded as size2.
                    size1 = total
                    If size1 < ConstantTable2.ConstantKeyValue(0) Then size1 = ConstantTable2.ConstantKeyValue(0)
                    size2 = factor
                Case 1
                    size1 = total
                    If size1 < ConstantTable2.ConstantKeyValue(0) Then size1 = ConstantTable2.ConstantKeyValue(0)
                    ' 40 * 1.26 gives Int(-50.4) = -51 and a size of 51, while 40 * 1.25 = 50
                    ' stays 50.
                    size2 = Math.Abs(Int(-size1 * factor))
                Case 2
                    size1 = Math.Abs(Int(-total * factor / ConstantTable2.ConstantKeyValue(10)))
                    If size1 < ConstantTable2.ConstantKeyValue(0) Then size1 = ConstantTable2.ConstantKeyValue(0)
                    size2 = Math.Abs(total - size1)
            End Select
            If size2 < ConstantTable2.ConstantKeyValue(0) Then size2 = ConstantTable2.ConstantKeyValue(0)
            initial1 = size1
            initial2 = size2
            Exit Sub
        End If

        If allocation = 0 Then
            initial1 = total
            size2 = factor
            If size2 <= ConstantTable2.ConstantKeyValue(5) Then size2 = ConstantTable2.ConstantKeyValue(0)

            sizeRatio = size2 / total
            initial2 = size2
        Else
            If allocation = ConstantTable2.ConstantHashValue(1) Then
                initial1 = total
                sizeRatio = factor
                initial2 = Math.Abs(Int(-initial1 * sizeRatio))
                If initial2 < ConstantTable2.ConstantKeyValue(0) Then initial2 = ConstantTable2.ConstantKeyValue(0)
            Else
                initial1 = total * factor / ConstantTable2.ConstantKeyValue(10)

                sizeRatio = (ConstantTable2.ConstantKeyValue(10) - factor) / factor
                initial2 = Math.Abs(Int(-initial1 * sizeRatio))
                If initial2 < ConstantTable2.ConstantKeyValue(0) Then initial2 = ConstantTable2.ConstantKeyValue(0)
            End If

        End If

        spread = Math.Abs(value2 - value1)
        If spread > ConstantTable2.ConstantKeyValue(5) Then
            size1 = total - (sizeRatio + ConstantTable2.ConstantKeyValue(0)) / (ConstantTable2.ConstantKeyValue(8) * sizeRatio * spread)
        Else
            size1 = total - (sizeRatio + ConstantTable2.ConstantKeyValue(0)) / (ConstantTable2.ConstantKeyValue(8) * sizeRatio)
        End If
        ' This is the same adjustment as in ComputeNextStepExact, but each positive size is
        ' rounded up rather than to the nearest whole number.
        size1 = Math.Abs(Int(-size1 * size1 / total))
        If size1 < ConstantTable2.ConstantKeyValue(0) Then size1 = ConstantTable2.ConstantKeyValue(0)
        size2 = Math.Abs(Int(-size1 * sizeRatio))
        If size2 < ConstantTable2.ConstantKeyValue(0) Then size2 = ConstantTable2.ConstantKeyValue(0)
    End Sub

End Module
#End Region
