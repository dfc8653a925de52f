''' <summary>
''' StoreResults writes a detail record's CM, Rho, Alpha, Beta and OR1 into column J of the values
''' table, derives Power from Beta and resets the iteration fields. ComputeStrataPower computes a
''' stratified, cluster-adjusted power from a hold record's per-stratum data. It runs two passes
''' over strata 1 to NumStrata. The first accumulates cluster and subject totals. The second needs
''' the final total N to weight each stratum's proportions, variances and differences, so the passes
''' cannot be merged. The weighted sums give a null and an alternative standard deviation, which
''' AltHypo turns into one- or two-sided beta and power.
''' </summary>
Module TrialPower

	Private Sub StoreResults(ByRef detail As AdjustmentModels.Prop2StrCRDetailType, ByRef values(,) As Double)

		detail.Finish = ConstantTable2.ConstantHashValue(0)

		values(ConstantTable2.ConstantHashValue(12), detail.J) = detail.CM
		values(ConstantTable2.ConstantHashValue(15), detail.J) = detail.Rho
		values(ConstantTable2.ConstantHashValue(2), detail.J) = detail.Alpha

		detail.Old1 = ConstantTable2.ConstantKeyValue(9)
		' Power is ConstantKeyValue(0) − Beta, and BetaTrial starts from the same Beta.
		detail.Power = ConstantTable2.ConstantKeyValue(0) - detail.Beta
		detail.iter = ConstantTable2.ConstantHashValue(0)
		detail.Old2 = ConstantTable2.ConstantKeyValue(9)
		detail.BetaTrial = detail.Beta

		values(ConstantTable2.ConstantHashValue(1), detail.J) = detail.Beta
		values(ConstantTable2.ConstantHashValue(7), detail.J) = detail.OR1

	End Sub

	Private Sub ComputeStrataPower(ByRef hold As AdjustmentModels.Prop2StrCRHoldType)

		Dim tailLow, tailHigh, zHigh, zLow, zAlpha, oddsTerm, pooled, designEffect, pooledVar, altVar, difference As Double
		Dim strataCount As Integer = hold.E.NumStrata
		Dim level As Double
		Dim offset As Double = ConstantTable2.ConstantKeyValue(5)
		Dim nullSum As Double = ConstantTable2.ConstantKeyValue(5)
		Dim diffSum As Double = ConstantTable2.ConstantKeyValue(5)
		Dim altSum As Double = ConstantTable2.ConstantKeyValue(5)

		' These totals are built with += in the loops below, so they must be reset first.
		With hold.E
			.P1 = ConstantTable2.ConstantKeyValue(5)
			.P2 = ConstantTable2.ConstantKeyValue(5)
			.NumClusters = ConstantTable2.ConstantKeyValue(5)
			.NumClustersc = ConstantTable2.ConstantKeyValue(5)
			.N = ConstantTable2.ConstantKeyValue(5)
		End With

		Dim nullSd, altSd, effect, rootN As Double

		For stratum As Integer = ConstantTable2.ConstantHashValue(1) To strataCount
			With hold.S(stratum)
				' Cluster counts are scaled by CM and truncated toward zero, so 7 clusters with CM
				' 0.5 give 3. A stratum whose count does not exceed ConstantKeyValue(5) adds
				' nothing to the totals and is skipped in the second pass.
				.NumClustersC = NumericHelpers.TruncateTowardZero(.NumClusters * hold.E.CM)
				If .NumClustersC > ConstantTable2.ConstantKeyValue(5) Then
					hold.E.NumClustersc += .NumClustersC
					.NumSubjects = NumericHelpers.TruncateTowardZero(.NumClustersC * .NMean)
					hold.E.N += .NumSubjects
				End If
			End With
		Next

		For stratum As Integer = ConstantTable2.ConstantHashValue(1) To strataCount
			With hold.S(stratum)
				If .NumClustersC > ConstantTable2.ConstantKeyValue(5) Then

					' Frac is this stratum's share of all counted subjects, so it needs the
					' complete total from the first loop.
					.Frac = .NumSubjects / hold.E.N

					oddsTerm = hold.E.OR0 * .P2
					' Each proportion comes from an odds ratio applied to P2: p = OR·P2 /
					' (ConstantKeyValue(0) − P2 + OR·P2). OR0 gives P10 and OR1 gives P11.
					.P10 = oddsTerm / (ConstantTable2.ConstantKeyValue(0) - .P2 + oddsTerm)
					oddsTerm = hold.E.OR1 * .P2
					.P11 = oddsTerm / (ConstantTable2.ConstantKeyValue(0) - .P2 + oddsTerm)

					hold.E.P1 += .P11 * .Frac
					hold.E.P2 += .P2 * .Frac

					' This equals Rho·NMean·(1 + NCV²) + (ConstantKeyValue(0) − Rho). It inflates
					' both variance terms for clustering and for unequal cluster sizes.
					designEffect = hold.E.Rho * .NMean + hold.E.Rho * .NCV * .NCV * .NMean + (ConstantTable2.ConstantKeyValue(0) - hold.E.Rho)

					pooled = (.P11 + .P2) / ConstantTable2.ConstantKeyValue(8)
					pooledVar = pooled * (ConstantTable2.ConstantKeyValue(0) - pooled)
					nullSum += .Frac * (designEffect * pooledVar)

					altVar = .P11 * (ConstantTable2.ConstantKeyValue(0) - .P11) + .P2 * (ConstantTable2.ConstantKeyValue(0) - .P2)
					altSum += .Frac * (designEffect * altVar)

					difference = .P11 - .P2
					diffSum += .Frac * difference

				End If
			End With
		Next

		' Absolute values keep the square roots real. Each sum is then scaled by its own constant,
		' ConstantKeyValue(8), ConstantKeyValue(59) or ConstantKeyValue(50).
		nullSd = Math.Sqrt(Math.Abs(nullSum)) / ConstantTable2.ConstantKeyValue(8)
		altSd = Math.Sqrt(Math.Abs(altSum) / ConstantTable2.ConstantKeyValue(59))
		effect = Math.Abs(diffSum) / ConstantTable2.ConstantKeyValue(50)

		Select Case hold.E.AltHypo
			Case ConstantTable2.ConstantHashValue(1)
				level = hold.E.Alpha
				zAlpha = ApproximationMath.StandardNormalQuantile(level)
			Case ConstantTable2.ConstantHashValue(2)
				level = ConstantTable2.ConstantKeyValue(0) - hold.E.Alpha
				zAlpha = ApproximationMath.StandardNormalQuantile(level)
			Case Else
				level = hold.E.Alpha / ConstantTable2.ConstantKeyValue(8)
				zLow = ApproximationMath.StandardNormalQuantile(level)
				zHigh = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - level)
		End Select

		rootN = Math.Sqrt(Math.Abs(hold.E.N))
		' offset is reset here and added to every numerator below.
		offset = ConstantTable2.ConstantKeyValue(5)

		Select Case hold.E.AltHypo
			Case ConstantTable2.ConstantHashValue(1)
				hold.E.BetaTrial = ApproximationMath.StandardNormalCdf((-zAlpha * nullSd - effect * rootN + offset) / altSd)
				hold.E.PowerTrial = ConstantTable2.ConstantKeyValue(0) - hold.E.BetaTrial
			Case ConstantTable2.ConstantHashValue(2)
				hold.E.BetaTrial = ApproximationMath.StandardNormalCdf((zAlpha * nullSd - effect * rootN + offset) / altSd)
				hold.E.PowerTrial = ConstantTable2.ConstantKeyValue(0) - hold.E.BetaTrial
			Case Else
				tailLow = ApproximationMath.StandardNormalCdf((effect * rootN - zLow * nullSd + offset) / altSd)
				tailHigh = ApproximationMath.StandardNormalCdf((zHigh * nullSd - effect * rootN + offset) / altSd)
				' For the two-sided case, beta is the two tail CDFs added together minus
				' ConstantKeyValue(0).
				hold.E.BetaTrial = tailLow + tailHigh - ConstantTable2.ConstantKeyValue(0)
				hold.E.PowerTrial = ConstantTable2.ConstantKeyValue(0) - hold.E.BetaTrial
		End Select

	End Sub

End Module
