''' <summary>
''' Computes beta and power for a two-group comparison of survival values held in grid columns.
''' PrepareLogRankInputs seeds the row being solved for, converts the two survival values into
''' hazards over options.TimePeriod, and gets the critical value from ComputeCriticalValue.
''' ComputeLogRankPower splits the total between groups and passes each hazard, plus their
''' share-weighted pooled hazard, through ComputeEventFactor. ComputeEventFactor calls
''' SolveRootValue to turn accrualTime and options.Gamma into an accrual rate, and SolveRootValue
''' caches its last inputs in Static locals so repeated calls skip the search. ResolveStatusCode is
''' a standalone lookup.
''' </summary>
Friend Module SurvivalSolver

	''' <summary>
	''' Produces the per-group term that ComputeLogRankPower divides by a group share and sums under
	''' a square root. One of four closed forms is chosen by whether the accrual rate and lossRate
	''' each differ from ConstantKeyValue(5).
	''' </summary>
	Private Sub ComputeEventFactor(ByRef hazard As Double, _
ByRef accrualTime As Double, _
ByRef followUpTime As Double, _
ByRef gamma As Double, _
ByRef lossRate As Double, _
ByRef result As Double)

		Dim total As Double
		Dim totalTime As Double
		Dim rate As Double
		Dim combined As Double
		Dim factor As Double
		' ComputeLogRankPower calls this four times with the same accrualTime and gamma, so only
		' the first call runs SolveRootValue's search and the rest hit its cache.
		Dim accrualRate As Double = SolveRootValue(accrualTime, gamma)

		rate = hazard
		totalTime = followUpTime + accrualTime

		' Inside this branch, lossRate equal to ConstantKeyValue(5) selects the form without a
		' loss term. Any other lossRate uses combined = rate + lossRate in place of rate.
		If accrualRate <> ConstantTable2.ConstantKeyValue(5) Then
			If lossRate = ConstantTable2.ConstantKeyValue(5) Then
				factor = accrualRate * Math.Exp(-rate * totalTime) * (ConstantTable2.ConstantKeyValue(0) - Math.Exp((rate - accrualRate) * accrualTime))
				' The other path divides by rate - accrualRate, so equal values take the fixed
				' ConstantKeyValue(11) instead. Either way factor is then scaled by rate squared.
				If rate = accrualRate Then
					factor = ConstantTable2.ConstantKeyValue(11)
				Else
					factor = factor / (ConstantTable2.ConstantKeyValue(0) - Math.Exp(-accrualRate * accrualTime)) / (rate - accrualRate)
					factor = ConstantTable2.ConstantKeyValue(0) / (ConstantTable2.ConstantKeyValue(0) + factor)
				End If
				result = rate * rate * factor
				Return
			End If

			' Here result is rate squared over total, where total adds rate/combined to the
			' accrual correction term.
			combined = rate + lossRate
			total = rate * accrualRate * Math.Exp(-combined * totalTime) * (ConstantTable2.ConstantKeyValue(0) - Math.Exp((combined - accrualRate) * accrualTime))
			total /= combined * (combined - accrualRate) * (ConstantTable2.ConstantKeyValue(0) - Math.Exp(-accrualRate * accrualTime))
			total += rate / combined
			result = rate * rate / total
			Return
		End If

		' When the accrual rate equals ConstantKeyValue(5), only follow-up and total time enter
		' the exponentials, e.g. followUpTime 2 and accrualTime 3 give exponents at times 2 and 5.
		If lossRate <> ConstantTable2.ConstantKeyValue(5) Then
			combined = rate + lossRate
			' The closed form is evaluated only when neither combined nor accrualTime equals
			' ConstantKeyValue(5). Otherwise factor takes that constant, and the test below then
			' sets result to it instead of dividing by factor.
			If combined <> ConstantTable2.ConstantKeyValue(5) And accrualTime <> ConstantTable2.ConstantKeyValue(5) Then
				factor = ConstantTable2.ConstantKeyValue(0) - (Math.Exp(-combined * followUpTime) - Math.Exp(-combined * totalTime)) / (combined * accrualTime)
			Else
				factor = ConstantTable2.ConstantKeyValue(5)
			End If
			If factor <> ConstantTable2.ConstantKeyValue(5) Then
				' Unlike the other branches, this result is rate times combined over factor rather
				' than rate squared over a term.
				result = rate / factor * combined
				Return
			End If
			result = ConstantTable2.ConstantKeyValue(5)
			Return
		End If

		' This is the same guarded form with rate alone, reached when both the accrual rate and
		' lossRate equal ConstantKeyValue(5).
		If rate <> ConstantTable2.ConstantKeyValue(5) And accrualTime <> ConstantTable2.ConstantKeyValue(5) Then
			factor = ConstantTable2.ConstantKeyValue(0) - (Math.Exp(-rate * followUpTime) - Math.Exp(-rate * totalTime)) / (rate * accrualTime)
		Else
			factor = ConstantTable2.ConstantKeyValue(5)
		End If
		If factor <> ConstantTable2.ConstantKeyValue(5) Then
			result = rate * rate / factor
			Return
		End If
		result = ConstantTable2.ConstantKeyValue(5)
	End Sub

	Private Sub PrepareLogRankInputs(ByRef status As Integer, _
ByRef mode As Integer, _
ByRef column As Integer, _
ByRef limitE As Double, _
ByRef limitF As Double, _
ByRef critical As Double, _
ByRef survival1 As Double, _
ByRef survival2 As Double, _
ByRef value12 As Double, _
ByRef value7 As Double, _
ByRef value15 As Double, _
ByRef value8 As Double, _
ByRef complement8 As Double, _
ByRef wholePart As Double, _
ByRef remainder As Double, _
ByRef hazard1 As Double, _
ByRef hazard2 As Double, _
ByRef complement24 As Double, _
ByRef value24 As Double, _
ByRef alphaValue As Double, _
ByRef grid(,) As Double, _
ByRef options As PowerTypes.PASSLogRankType)

		Dim solveTarget As Integer
		status = 0

		mode = 0
		solveTarget = options.SolveFor

		' The seed is written before the reads below, so the row named by SolveFor is read back as
		' its seed, e.g. SolveFor 1 makes survival1 ConstantKeyValue(11). Rows are addressed
		' directly by SolveFor, and any SolveFor other than 1 to 5 or 7 leaves the grid as it was.
		Select Case solveTarget
			Case 1, 2
				grid(options.SolveFor, column) = ConstantTable2.ConstantKeyValue(11)
			Case 3, 4
				grid(options.SolveFor, column) = ConstantTable2.ConstantKeyValue(0)
			Case 5
				grid(options.SolveFor, column) = ConstantTable2.ConstantKeyValue(10)
			Case 7
				grid(options.SolveFor, column) = ConstantTable2.ConstantKeyValue(47)
		End Select

		survival1 = grid(1, column)
		survival2 = grid(2, column)
		value12 = grid(ConstantTable2.ConstantHashValue(12), column)
		value7 = grid(ConstantTable2.ConstantHashValue(7), column)
		value15 = grid(ConstantTable2.ConstantHashValue(15), column)
		value8 = grid(ConstantTable2.ConstantHashValue(8), column)
		complement8 = ConstantTable2.ConstantKeyValue(0) - grid(ConstantTable2.ConstantHashValue(8), column)
		' Fix truncates toward zero, and remainder is value15 minus that whole part, e.g. value15
		' 10 and value8 0.35 give wholePart 3 and remainder 7.
		wholePart = Fix(value15 * value8)
		remainder = value15 - wholePart
		' Each hazard is -ln(S) over TimePeriod, e.g. survival 0.5 over a period of 2 gives about
		' 0.3466. A survival of 0 makes Math.Log return negative infinity, so the hazard is
		' infinite.
		hazard1 = -Math.Log(survival1) / options.TimePeriod
		hazard2 = -Math.Log(survival2) / options.TimePeriod
		alphaValue = grid(ConstantTable2.ConstantHashValue(6), column)
		value24 = grid(ConstantTable2.ConstantHashValue(24), column)
		complement24 = ConstantTable2.ConstantKeyValue(0) - value24
		' The row-6 value serves as alpha. The AltHypo in options decides inside
		' ComputeCriticalValue whether alpha is first divided by ConstantKeyValue(8).
		ComputeCriticalValue(alphaValue, critical, options)
		limitE = ConstantTable2.ConstantKeyValue(9)
		limitF = ConstantTable2.ConstantKeyValue(9)
	End Sub

	''' <summary>
	''' Returns an accrual rate for accrualTime and shape. Shape equal to ConstantKeyValue(6) gives
	''' ConstantKeyValue(5). Above it, a bracketed search on a log expression finds mid and returns
	''' -ln(mid)/accrualTime. Below it, a bracketed search on an exponential difference returns its
	''' last probe.
	''' </summary>
	Public Function SolveRootValue(ByRef accrualTime As Double, _
ByRef shape As Double) As Double

		' Static locals persist between calls and are shared by every caller, forming a one-entry
		' cache keyed on the exact accrualTime and shape.
		Static lastTime As Double
		Static lastRoot As Double
		Static lastShape As Double

		Dim mid As Double
		Dim stepSize As Double
		Dim value As Double

		' Only exact equality hits the cache. New inputs are stored before the search, so they are
		' recorded even when the search stops on its iteration cap.
		If accrualTime = lastTime And shape = lastShape Then
			SolveRootValue = lastRoot
		Else
			lastTime = accrualTime
			lastShape = shape

			Dim offset As Double
			Dim iteration As Integer
			Dim high As Double
			Dim low As Double
			Dim scale As Double
			Dim upper As Double
			Dim lower As Double
			Dim tolerance As Double = ConstantTable2.ConstantKeyValue(62)

			If shape = ConstantTable2.ConstantKeyValue(6) Then
				lastRoot = ConstantTable2.ConstantKeyValue(5)
			ElseIf shape > ConstantTable2.ConstantKeyValue(6) Then
				' scale is |shape| over ConstantKeyValue(10) up to the ConstantKeyValue(1159)
				' limit, and the fixed ConstantKeyValue(397) above it.
				If Math.Abs(shape) <= ConstantTable2.ConstantKeyValue(1159) Then
					scale = Math.Abs(shape) / ConstantTable2.ConstantKeyValue(10)
				Else
					scale = ConstantTable2.ConstantKeyValue(397)
				End If

				low = ConstantTable2.ConstantKeyValue(0)
				' The starting bracket depends on the shape band. The tests run in order, so the
				' first bound that shape does not exceed sets high and low.
				If shape <= ConstantTable2.ConstantKeyValue(695) Then
					high = ConstantTable2.ConstantKeyValue(51)
					low = ConstantTable2.ConstantKeyValue(0)
				ElseIf shape <= ConstantTable2.ConstantKeyValue(699) Then
					high = ConstantTable2.ConstantKeyValue(314)
					low = ConstantTable2.ConstantKeyValue(33)
				ElseIf shape <= ConstantTable2.ConstantKeyValue(246) Then
					high = ConstantTable2.ConstantKeyValue(1160)
					low = ConstantTable2.ConstantKeyValue(144)
				ElseIf shape <= ConstantTable2.ConstantKeyValue(384) Then
					high = ConstantTable2.ConstantKeyValue(1161)
					low = ConstantTable2.ConstantKeyValue(1162)
				ElseIf shape <= ConstantTable2.ConstantKeyValue(230) Then
					high = ConstantTable2.ConstantKeyValue(1163)
					low = ConstantTable2.ConstantKeyValue(1164)
				ElseIf shape <= ConstantTable2.ConstantKeyValue(1165) Then
					high = ConstantTable2.ConstantKeyValue(635)
					low = ConstantTable2.ConstantKeyValue(1166)
				ElseIf shape <= ConstantTable2.ConstantKeyValue(147) Then
					high = ConstantTable2.ConstantKeyValue(1167)
					low = ConstantTable2.ConstantKeyValue(1168)
				Else
					high = ConstantTable2.ConstantKeyValue(1169)
					low = ConstantTable2.ConstantKeyValue(1170)
				End If

				iteration = 0
				' The global offset is read once per search, so a change to GlobalState.ajux only
				' affects results after a cache miss.
				offset = GlobalState.ajux
				Do
					iteration += 1
					' Each pass probes a fraction of the bracket above low, set by
					' ConstantKeyValue(8), and moves high or low so the sign change stays between
					' them. The loop stops on the hash-key 451 iteration cap or when value is
					' within tolerance of ConstantKeyValue(5).
					stepSize = Math.Abs(high - low) / ConstantTable2.ConstantKeyValue(8)
					mid = low + stepSize
					value = scale * Math.Log(mid) - Math.Log(mid + ConstantTable2.ConstantKeyValue(0)) + offset
					If value < ConstantTable2.ConstantKeyValue(5) Then
						high = mid
					Else
						low = mid
					End If
				Loop Until iteration = ConstantTable2.ConstantHashValue(451) Or Math.Abs(ConstantTable2.ConstantKeyValue(5) - value) < tolerance

				' mid is the last probe whether the loop ended on tolerance or on the cap, and
				' accrualTime is the divisor.
				lastRoot = -Math.Log(mid) / accrualTime
			Else
				' For shape below ConstantKeyValue(6), scale is shape over ConstantKeyValue(10)
				' when shape is at least ConstantKeyValue(0), and otherwise the fixed
				' ConstantKeyValue(1171).
				If shape >= ConstantTable2.ConstantKeyValue(0) Then
					scale = shape / ConstantTable2.ConstantKeyValue(10)
				Else
					scale = ConstantTable2.ConstantKeyValue(1171)
				End If

				upper = ConstantTable2.ConstantKeyValue(19)
				lower = ConstantTable2.ConstantKeyValue(5)
				iteration = 0
				Do
					iteration += 1
					stepSize = Math.Abs(upper - lower) / ConstantTable2.ConstantKeyValue(8)
					' The step is capped at ConstantKeyValue(10), so a wide bracket is walked in
					' bounded steps. lastRoot holds each probe, so on exit it is the last one
					' tried; the stop tests use the hash-key 107 cap and the distance from
					' ConstantKeyValue(0).
					If stepSize > ConstantTable2.ConstantKeyValue(10) Then
						stepSize = ConstantTable2.ConstantKeyValue(10)
					End If
					lastRoot = lower + stepSize
					value = ConstantTable2.ConstantKeyValue(8) * Math.Exp(-lastRoot * accrualTime * scale) - Math.Exp(-lastRoot * accrualTime)
					If value > ConstantTable2.ConstantKeyValue(0) Then
						lower = lastRoot
					Else
						upper = lastRoot
					End If
				Loop Until iteration = ConstantTable2.ConstantHashValue(107) Or Math.Abs(ConstantTable2.ConstantKeyValue(0) - value) < tolerance
			End If

			SolveRootValue = lastRoot
		End If
	End Function

	''' <summary>
	''' Builds null and alternative spreads from ComputeEventFactor terms and turns the standardized
	''' hazard difference into beta and power according to options.AltHypo. critical should come
	''' from ComputeCriticalValue with the same AltHypo, because that call decides how alpha was
	''' split.
	''' </summary>
	Private Sub ComputeLogRankPower(ByRef total As Double, _
ByRef group1 As Double, _
ByRef group2 As Double, _
ByRef hazard1 As Double, _
ByRef hazard2 As Double, _
ByRef accrualTime As Double, _
ByRef followUpTime As Double, _
ByRef loss1 As Double, _
ByRef loss2 As Double, _
ByRef share1 As Double, _
ByRef share2 As Double, _
ByRef critical As Double, _
ByRef power As Double, _
ByRef beta As Double, _
ByRef options As PowerTypes.PASSLogRankType)

		Dim lowerZ As Double
		Dim upperZ As Double
		Dim altSd As Double
		Dim meanShift As Double
		Dim nullSd As Double
		Dim pooled2 As Double
		Dim pooled1 As Double
		Dim pooledHazard As Double
		Dim variance2 As Double
		Dim variance1 As Double
		Dim hypothesis As Integer

		' Fix truncates, so group1 rounds down and group2 takes the rest, e.g. total 101 and
		' share1 0.5 give 50 and 51.
		group1 = Fix(total * share1)
		group2 = total - group1

		ComputeEventFactor(hazard1, accrualTime, followUpTime, options.Gamma, loss1, variance1)
		ComputeEventFactor(hazard2, accrualTime, followUpTime, options.Gamma, loss2, variance2)
		' The pooled hazard is the share-weighted mean, e.g. shares 0.5 and 0.5 with hazards 0.2
		' and 0.1 give 0.15. It is evaluated once with each group's loss rate.
		pooledHazard = share1 * hazard1 + share2 * hazard2
		ComputeEventFactor(pooledHazard, accrualTime, followUpTime, options.Gamma, loss1, pooled1)
		ComputeEventFactor(pooledHazard, accrualTime, followUpTime, options.Gamma, loss2, pooled2)
		' nullSd uses the pooled terms and altSd the group terms, each divided by its group share
		' before summing; meanShift grows with the square root of total.
		nullSd = Math.Sqrt(pooled1 / share1 + pooled2 / share2)
		meanShift = Math.Sqrt(total) * (hazard1 - hazard2)
		altSd = Math.Sqrt(variance1 / share1 + variance2 / share2)
		hypothesis = options.AltHypo

		' AltHypo 1 and 2 each take a single normal tail, with critical times nullSd subtracted or
		' added. Any other value sums both tails.
		If hypothesis = 1 Then
			beta = ApproximationMath.StandardNormalCdf((meanShift - critical * nullSd) / altSd)
		ElseIf hypothesis = 2 Then
			beta = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf((meanShift + critical * nullSd) / altSd)
		Else
			lowerZ = (meanShift - critical * nullSd) / altSd
			upperZ = (meanShift + critical * nullSd) / altSd
			beta = ApproximationMath.StandardNormalCdf(lowerZ) + ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(upperZ)
		End If

		' power is ConstantKeyValue(0) minus beta for every hypothesis branch.
		power = ConstantTable2.ConstantKeyValue(0) - beta
	End Sub

	''' <summary>
	''' For AltHypo 1 or 2 the level is ConstantKeyValue(0) minus alpha. Any other value first
	''' divides alpha by ConstantKeyValue(8), and the resulting level is passed to
	''' ApproximationMath.StandardNormalQuantile.
	''' </summary>
	Private Sub ComputeCriticalValue(ByRef alpha As Double, _
ByRef critical As Double, _
ByRef options As PowerTypes.PASSLogRankType)

		Dim level As Double
		Dim hypothesis As Integer = options.AltHypo

		Select Case hypothesis
			Case 1, 2
				level = ConstantTable2.ConstantKeyValue(0) - alpha
			Case Else
				level = ConstantTable2.ConstantKeyValue(0) - alpha / ConstantTable2.ConstantKeyValue(8)
		End Select

		critical = ApproximationMath.StandardNormalQuantile(level)
	End Sub

	''' <summary>
	''' Maps ten specific codes to fixed negative results, e.g. 133 gives -255 and 121 gives -256.
	''' Any other code, including zero, gives -1.
	''' </summary>
	Friend Function ResolveStatusCode(ByVal code As Integer) As Integer
		Select Case code
			Case 121
				Return -256
			Case 130
				Return -253
			Case 131
				Return -254
			Case 132
				Return -241
			Case 133
				Return -255
			Case 135
				Return -235
			Case 138
				Return -242
			Case 140
				Return -245
			Case 143
				Return -244
			Case 144
				Return -236
			Case Else
				Return -1
		End Select
	End Function

End Module
