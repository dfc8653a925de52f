''' <summary>
''' Reads one column of a two-dimensional table into a SimResult, builds an interval from the
''' column's base value and two offsets, and turns that interval into a power value. LoadSimResult
''' fills the result. Depending on Sequence, it either places a bound at a relative position inside
''' the interval through ComputeBoundValue, or reads the bound directly and gets only the interval
''' from ComputeBounds. ComputeResultPower then works only from fields LoadSimResult stored:
''' BetaValue, D0, D1, BoundValue, N, Mode, Alpha and the GroupIndex flag. The routines keep no
''' module-level state; everything moves through ByRef arguments.
''' </summary>
Module DetailMath

	Private Sub LoadSimResult(ByRef count As Integer, ByRef flag As Integer, ByRef column As Integer, ByRef result As TrialSimulator.SimResult, ByRef values(,) As Double, ByRef settings As TrialSimulator.ReportSettings)

		' Both counters restart at ConstantHashValue(0) on every load.
		count = ConstantTable2.ConstantHashValue(0)
		flag = ConstantTable2.ConstantHashValue(0)

		result.Rank = settings.PageNumber
		result.Mode = settings.Width
		result.GroupIndex = ConstantTable2.ConstantHashValue(0)
		result.Status = settings.Sequence
		result.CountA = settings.Border

		' The rows are chosen by ConstantHashValue indices and the column selects the scenario, so
		' each call reads one scenario's base value and its two offsets.
		result.BetaValue = values(ConstantTable2.ConstantHashValue(1), column)
		result.D0 = values(ConstantTable2.ConstantHashValue(2), column)
		result.D1 = values(ConstantTable2.ConstantHashValue(12), column)

		' Both ends are the base value shifted by an offset. For example, BetaValue 0.3 with D0
		' -0.1 and D1 0.05 gives ConfidenceLow 0.2 and ConfidenceHigh 0.35.
		result.ConfidenceLow = result.BetaValue + result.D0
		result.ConfidenceHigh = result.BetaValue + result.D1

		' A ConfidenceHigh at or past either limit replaces the GroupIndex set above.
		' ComputeResultPower computes power only when GroupIndex is 0.
		If result.ConfidenceHigh >= ConstantTable2.ConstantKeyValue(0) Or result.ConfidenceHigh <= ConstantTable2.ConstantKeyValue(5) Then
			result.GroupIndex = ConstantTable2.ConstantHashValue(7)
		End If

		result.N = values(ConstantTable2.ConstantHashValue(7), column)

		' Sequence decides whether row ConstantHashValue(15) holds a relative position (case 0) or
		' the bound itself. Any other Sequence leaves Position, BoundValue, TargetValue, Statistic
		' and PValue unchanged.
		Select Case settings.Sequence
			Case 0
				result.Position = values(ConstantTable2.ConstantHashValue(15), column)
				' ConfidenceHigh is passed as p1. Statistic and PValue receive the interval's
				' lower and upper ends.
				ComputeBoundValue(result.BetaValue, result.ConfidenceHigh, result.D0, result.D1, result.Position, result.Statistic, result.PValue, result.BoundValue)
				result.TargetValue = result.BoundValue
			Case ConstantTable2.ConstantHashValue(1)
				result.BoundValue = values(ConstantTable2.ConstantHashValue(15), column)
				result.TargetValue = result.BoundValue
				ComputeBounds(result.BetaValue, result.ConfidenceHigh, result.D0, result.D1, result.Statistic, result.PValue)
		End Select

		result.Alpha = values(ConstantTable2.ConstantHashValue(8), column)
		result.Power = values(ConstantTable2.ConstantHashValue(6), column)
		' ComputeResultPower recomputes the same quantile from Alpha instead of reading ZValue.
		result.ZValue = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - result.Alpha)

	End Sub

	''' <summary>
	''' Both outputs stay ConstantKeyValue(9) unless p0 and p1 both lie strictly between
	''' ConstantKeyValue(5) and ConstantKeyValue(0). Otherwise the ends come from shifted = p0 + d0
	''' as min(shifted, p1) and max(ConstantKeyValue(5), shifted + p1 - ConstantKeyValue(0)).
	''' </summary>
	Private Sub ComputeBounds(ByRef p0 As Double, ByRef p1 As Double, ByRef d0 As Double, ByRef d1 As Double, ByRef lower As Double, ByRef upper As Double)

		Dim first As Double
		Dim second As Double

		lower = ConstantTable2.ConstantKeyValue(9)
		upper = ConstantTable2.ConstantKeyValue(9)

		If p0 > ConstantTable2.ConstantKeyValue(5) And p0 < ConstantTable2.ConstantKeyValue(0) Then

			If p1 > ConstantTable2.ConstantKeyValue(5) And p1 < ConstantTable2.ConstantKeyValue(0) Then

				Dim shifted As Double = p0 + d0

				first = NumericHelpers.MinDouble(shifted, p1)
				second = NumericHelpers.MaxDouble(ConstantTable2.ConstantKeyValue(5), shifted + p1 - ConstantTable2.ConstantKeyValue(0))
				' Taking the min and max orders the pair whichever candidate is larger. For
				' example, first 0.4 and second 0.1 give lower 0.1 and upper 0.4.
				lower = NumericHelpers.MinDouble(first, second)
				upper = NumericHelpers.MaxDouble(first, second)

			End If

		End If

	End Sub

	''' <summary>
	''' Builds the same interval as ComputeBounds and also places value inside it; value stays
	''' ConstantKeyValue(9) when the range check fails.
	''' </summary>
	Private Sub ComputeBoundValue(ByRef p0 As Double, ByRef p1 As Double, ByRef d0 As Double, ByRef d1 As Double, ByRef position As Double, ByRef lower As Double, ByRef upper As Double, ByRef value As Double)

		Dim first As Double
		Dim second As Double
		Dim width As Double

		value = ConstantTable2.ConstantKeyValue(9)
		upper = ConstantTable2.ConstantKeyValue(9)
		lower = ConstantTable2.ConstantKeyValue(9)

		If p0 > ConstantTable2.ConstantKeyValue(5) And p0 < ConstantTable2.ConstantKeyValue(0) Then

			If p1 > ConstantTable2.ConstantKeyValue(5) And p1 < ConstantTable2.ConstantKeyValue(0) Then

				Dim shifted As Double = p0 + d0

				first = NumericHelpers.MinDouble(shifted, p1)
				second = NumericHelpers.MaxDouble(ConstantTable2.ConstantKeyValue(5), shifted + p1 - ConstantTable2.ConstantKeyValue(0))
				lower = NumericHelpers.MinDouble(first, second)
				upper = NumericHelpers.MaxDouble(first, second)
				width = upper - lower

				' position / ConstantKeyValue(10) is the fraction of the width above lower. With
				' lower 0.2, upper 0.6 and position half of ConstantKeyValue(10), value is 0.4; a
				' position of zero gives lower.
				value = lower + position / ConstantTable2.ConstantKeyValue(10) * width

			End If

		End If

	End Sub

	''' <summary>
	''' Power is computed only when GroupIndex is 0, |BetaValue - BoundValue| exceeds
	''' ConstantKeyValue(25), and Mode equals ConstantHashValue(1). Every other path stores
	''' ConstantKeyValue(9).
	''' </summary>
	Private Sub ComputeResultPower(ByRef result As TrialSimulator.SimResult, ByRef panel As PASS_2025.PanelFrm)

		Dim sum0 As Double
		Dim shift0 As Double
		Dim sum1 As Double
		Dim z As Double
		Dim score As Double

		If result.GroupIndex = 0 Then

			Dim p As Double = result.BetaValue
			Dim d1 As Double = result.D1
			Dim d0 As Double = result.D0
			Dim bound As Double = result.BoundValue
			Dim diff As Double = p - bound
			Dim shift1, margin, size As Double

			' sum0 = 2·diff + d0 is formed before the gap check and then guarded inside it.
			sum0 = diff + diff + d0

			If Math.Abs(diff) > ConstantTable2.ConstantKeyValue(25) Then

				' A sum0 smaller in magnitude than ConstantKeyValue(15) is replaced by
				' ConstantKeyValue(5), and such a sum1 by ConstantKeyValue(15), since sum1 is later
				' a divisor of score.
				If Math.Abs(sum0) < ConstantTable2.ConstantKeyValue(15) Then
					sum0 = ConstantTable2.ConstantKeyValue(5)
				End If

				' shift0 and shift1 only appear under square roots of their absolute values, so a
				' negative shift does not give NaN.
				shift1 = diff + d1
				sum1 = diff + diff + d1
				shift0 = diff + d0

				If Math.Abs(sum1) < ConstantTable2.ConstantKeyValue(15) Then
					sum1 = ConstantTable2.ConstantKeyValue(15)
				End If

				margin = d0 - d1
				size = result.N

				If result.Mode = ConstantTable2.ConstantHashValue(1) Then
					z = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - result.Alpha)
					' score = (√|N·diff·sum0·margin²| − z·sum0·√|shift1|) / (sum1·√|shift0|), and
					' power is the normal CDF of score.
					score = Math.Sqrt(Math.Abs(size * diff * sum0 * margin * margin)) - z * sum0 * Math.Sqrt(Math.Abs(shift1))
					score /= sum1 * Math.Sqrt(Math.Abs(shift0))
					result.ComputedPower = ApproximationMath.StandardNormalCdf(score)
				Else
					result.ComputedPower = ConstantTable2.ConstantKeyValue(9)
				End If

			Else

				result.ComputedPower = ConstantTable2.ConstantKeyValue(9)

			End If

		Else

			result.ComputedPower = ConstantTable2.ConstantKeyValue(9)

		End If

	End Sub

	Private Enum RowColumn As Integer
		Test = 0
		Mean = 1
		D0 = 2
		D1 = 3
		N = 4
		Lower = 5
		Upper = 6
		Power = 7
	End Enum

	Private Enum BoundSide As Integer
		Below = -1
		Range = 0
		Above = 1
	End Enum

End Module
