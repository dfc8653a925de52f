' Computes power for a two-group comparison of means in which the first group's variance is always
' inflated by the cluster terms. LoadParameters fills a PowerTypes.CRMeanType from one column of
' the values grid, writes derived sizes back, and resets settings. ComputePower, called afterward
' on the same calc, may rebuild N1 and N from K1, forms the standard error and noncentrality, and
' handles upper, lower or two-sided alternatives with Student t quantiles and noncentral t CDFs
' from ApproximationMath.
Option Strict Off
Option Explicit On
Module ClusterPowerCalc

	Private Enum ClusterFieldIndex
		Alpha = 0
		Power = 1
		Theta = 2
		Rho = 3
		Sigma = 4
		Cov = 5
		ClusterSizeMean = 6
		Delta = 7
		NuisanceVariance = 8
		SecondStageVariance = 9
		ActiveFlag = 10
		TestTypeCode = 11
		RatioR = 12
		AllocationCode = 13
		ClusterCountOne = 15
		TotalClusterCount = 16
	End Enum

	''' <summary>
	''' Returns low plus gap times a table factor, choosing the factor by testing gap against
	''' ConstantKeyValue(42), (44) and (46). Narrower gaps fall back to (low + high) /
	''' ConstantKeyValue(8), and every result is truncated toward zero with Fix.
	''' </summary>
	Private Function EstimateStartValue(ByRef target As Double, ByRef low As Double, ByRef high As Double, ByRef gap As Double) As Double
		Dim estimate As Double
		If gap > ConstantTable2.ConstantKeyValue(42) Then
			estimate = Fix(low + gap * ConstantTable2.ConstantKeyValue(43))
		ElseIf gap > ConstantTable2.ConstantKeyValue(44) Then
			estimate = Fix(low + gap * ConstantTable2.ConstantKeyValue(45))
		ElseIf gap > ConstantTable2.ConstantKeyValue(46) Then
			estimate = Fix(low + gap * ConstantTable2.ConstantKeyValue(47))
		Else
			estimate = Fix((low + high) / ConstantTable2.ConstantKeyValue(8))
		End If
		EstimateStartValue = estimate
	End Function

	''' <summary>
	''' Writes groupOne as clusters*clusterSize rounded up, for example 9 * 4.2 = 37.8 giving 38,
	''' and writes total as that plus groupTwo.
	''' </summary>
	Private Sub ComputeSampleSizes(ByRef clusters As Double, ByRef clusterSize As Double, ByRef groupOne As Double, ByRef groupTwo As Double, ByRef total As Double)
		groupOne = System.Math.Ceiling((clusters * clusterSize))
		total = groupOne + groupTwo
	End Sub

	Private Sub ComputePower(ByRef calc As PowerTypes.CRMeanType)
		Dim distParam As Double
		Dim shift As Double
		Dim varianceOne As Double
		Dim varianceTwo As Double
		Dim standardError As Double
		Dim noncentrality As Double
		Dim criticalUpper As Double
		Dim criticalLower As Double
		Dim lowerZ As Double
		Dim upperZ As Double
		Dim lowerProb As Double
		Dim upperProb As Double

		' In solve mode 0 the sizes come from LoadParameters unchanged. In the other mode N1 and N
		' are rebuilt from the current K1.
		Select Case calc.InSolveFor
			Case 0
			' Sizes are rebuilt from K1 exactly as in LoadParameters' mode-0 branches, except that
			' allocation 2 reuses the K1 already held in calc.
			Case ConstantTable2.ConstantHashValue(1)
				Select Case calc.Allocation
					Case 0
						calc.N1 = System.Math.Ceiling((calc.K1 * calc.M1))
						calc.N2 = calc.N1
						calc.N = calc.N1 + calc.N2
					Case 1
						calc.N1 = System.Math.Ceiling((calc.K1 * calc.M1))
						calc.N = calc.N1 + calc.N2
					Case 2
						calc.N1 = System.Math.Ceiling((calc.K1 * calc.M1))
						calc.N = calc.N1 + calc.N2
					Case 3
						calc.N1 = System.Math.Ceiling((calc.K1 * calc.M1))
						calc.N2 = System.Math.Ceiling((calc.K1 * calc.M1 / calc.R))
						calc.N = calc.N1 + calc.N2
				End Select
		End Select

		' Both t routines use this fixed table value as the distribution parameter, so it does not
		' follow N1, N2 or K1.
		distParam = ConstantTable2.ConstantKeyValue(65)
		shift = calc.Delta
		' A Delta equal to ConstantKeyValue(5) is replaced by ConstantKeyValue(66) times Sigma.
		If shift = ConstantTable2.ConstantKeyValue(5) Then shift = ConstantTable2.ConstantKeyValue(66) * calc.Sigma
		' The inflation factor multiplies (M1 - ConstantKeyValue(0)) rather than M1, and it is
		' scaled by Theta. It applies only to group one, while group two keeps plain Sigma
		' squared.
		varianceOne = (calc.Sigma * calc.Sigma) * (calc.Theta * ((calc.COV * calc.COV + ConstantTable2.ConstantKeyValue(0)) * (calc.M1 - ConstantTable2.ConstantKeyValue(0)) * calc.Rho + ConstantTable2.ConstantKeyValue(0)))
		varianceTwo = calc.Sigma * calc.Sigma
		standardError = System.Math.Sqrt(varianceOne / calc.N1 + varianceTwo / calc.N2)
		calc.SigmaXbar = standardError
		' The noncentrality is the shift in standard-error units. For example, a shift of 0.6 with
		' SigmaXbar = 0.2 gives 3.
		noncentrality = shift / calc.SigmaXbar

		' Subtracting ConstantHashValue(1) maps the three alternatives to cases 0, 1 and 2. Any
		' other AltHypo leaves the power fields unchanged.
		Select Case calc.AltHypo - ConstantTable2.ConstantHashValue(1)
			Case 0
				' The upper-tail alternative uses the quantile at ConstantKeyValue(0) minus Alpha.
				' Because Xa is TCrit*SigmaXbar, criticalUpper reduces to TCrit, so beta is the
				' CDF there and power is its complement.
				calc.TCrit = ApproximationMath.StudentTQuantile(ConstantTable2.ConstantKeyValue(0) - calc.Alpha, distParam)
				calc.Xa = calc.TCrit * calc.SigmaXbar
				criticalUpper = (calc.Xa - shift) / calc.SigmaXbar + noncentrality
				calc.BetaTrial = ApproximationMath.NoncentralTCdf(criticalUpper, distParam, noncentrality)
				calc.PowerTrial = ConstantTable2.ConstantKeyValue(0) - calc.BetaTrial

			Case 1
				' The lower-tail alternative uses the Alpha quantile, and here the CDF at TCrit is
				' the power itself.
				calc.TCrit = ApproximationMath.StudentTQuantile(calc.Alpha, distParam)
				calc.Xa = calc.TCrit * calc.SigmaXbar
				criticalLower = (calc.Xa - shift) / calc.SigmaXbar + noncentrality
				calc.PowerTrial = ApproximationMath.NoncentralTCdf(criticalLower, distParam, noncentrality)
				calc.BetaTrial = ConstantTable2.ConstantKeyValue(0) - calc.PowerTrial

			Case 2
				' Alpha is divided by ConstantKeyValue(8) and the resulting critical value is
				' mirrored. The swap keeps Xa1 at or below Xa2 whatever the quantile's sign.
				calc.TCrit = ApproximationMath.StudentTQuantile(calc.Alpha / ConstantTable2.ConstantKeyValue(8), distParam)
				calc.Xa1 = calc.TCrit * calc.SigmaXbar
				calc.Xa2 = -calc.TCrit * calc.SigmaXbar
				If calc.Xa1 > calc.Xa2 Then
					NumericHelpers.SwapDoubleRefs(calc.Xa1, calc.Xa2)
				End If
				upperZ = (calc.Xa2 - shift) / calc.SigmaXbar + noncentrality
				lowerZ = (calc.Xa1 - shift) / calc.SigmaXbar + noncentrality
				' Both bounds reduce to Xa/SigmaXbar, that is ±TCrit. Ordering them keeps the beta
				' difference below from going negative.
				If upperZ < lowerZ Then
					NumericHelpers.SwapDoubleRefs(upperZ, lowerZ)
				End If
				lowerProb = ApproximationMath.NoncentralTCdf(lowerZ, distParam, noncentrality)
				upperProb = ApproximationMath.NoncentralTCdf(upperZ, distParam, noncentrality)
				' Beta is the probability that the statistic falls between the two critical
				' values, and power is ConstantKeyValue(0) minus beta.
				calc.BetaTrial = upperProb - lowerProb
				calc.PowerTrial = ConstantTable2.ConstantKeyValue(0) - calc.BetaTrial
		End Select
	End Sub

	''' <summary>
	''' Reads Delta, Sigma, Rho and Theta from rows ConstantHashValue(24), (25), (3) and (4) of the
	''' column. Status and errorCode both start at ConstantHashValue(0), and the values grid and
	''' settings are modified in place.
	''' </summary>
	Private Sub LoadParameters(ByRef status As Integer, ByRef errorCode As Integer, ByRef column As Integer, ByRef lowerLimit As Double, ByRef upperLimit As Double, ByRef calc As PowerTypes.CRMeanType, ByRef values(,) As Double, ByRef settings As PowerTypes.CRM2Type)
		status = ConstantTable2.ConstantHashValue(0)

		errorCode = ConstantTable2.ConstantHashValue(0)
		calc.TestType = settings.TestType
		calc.Alpha = values(ConstantTable2.ConstantHashValue(2), column)
		calc.Power = values(ConstantTable2.ConstantHashValue(1), column)
		calc.Delta = values(ConstantTable2.ConstantHashValue(24), column)
		calc.Sigma = values(ConstantTable2.ConstantHashValue(25), column)
		calc.Rho = values(ConstantTable2.ConstantHashValue(3), column)
		calc.Theta = values(ConstantTable2.ConstantHashValue(4), column)
		calc.COV = values(ConstantTable2.ConstantHashValue(6), column)
		calc.M1 = values(ConstantTable2.ConstantHashValue(8), column)
		calc.AltHypo = settings.AltHypo
		calc.InSolveFor = settings.InSolveFor
		calc.Allocation = settings.Allocation

		' Both conditions are needed to split Theta*Sigma^2 by Rho; otherwise both parts become
		' ConstantKeyValue(9). Abs prevents a NaN from Sqrt.
		If If(calc.Rho >= ConstantTable2.ConstantKeyValue(5), 0, 1) = ConstantTable2.ConstantHashValue(0) And calc.Theta > ConstantTable2.ConstantKeyValue(5) Then
			calc.SigmaB = System.Math.Sqrt(System.Math.Abs(calc.Rho * calc.Theta * calc.Sigma * calc.Sigma))
			calc.SigmaW = System.Math.Sqrt(System.Math.Abs((ConstantTable2.ConstantKeyValue(0) - calc.Rho) * calc.Theta * calc.Sigma * calc.Sigma))
		Else
			calc.SigmaB = ConstantTable2.ConstantKeyValue(9)
			calc.SigmaW = ConstantTable2.ConstantKeyValue(9)
		End If

		' In this module SigmaB goes to row ConstantHashValue(31) and SigmaW to row
		' ConstantHashValue(48).
		values(ConstantTable2.ConstantHashValue(31), column) = calc.SigmaB
		values(ConstantTable2.ConstantHashValue(48), column) = calc.SigmaW

		Select Case calc.InSolveFor

			Case 0
				Select Case calc.Allocation
					Case 0
						calc.K1 = values(ConstantTable2.ConstantHashValue(15), column)
						calc.N1 = System.Math.Ceiling((calc.K1 * calc.M1))
						calc.N2 = calc.N1
						calc.N = calc.N1 + calc.N2
						values(ConstantTable2.ConstantHashValue(7), column) = calc.N2
						values(ConstantTable2.ConstantHashValue(67), column) = calc.N1
						values(ConstantTable2.ConstantHashValue(26), column) = calc.N
					Case 1
						calc.K1 = values(ConstantTable2.ConstantHashValue(15), column)
						calc.N2 = values(ConstantTable2.ConstantHashValue(7), column)
						calc.N1 = System.Math.Ceiling((calc.K1 * calc.M1))
						calc.N = calc.N1 + calc.N2
						values(ConstantTable2.ConstantHashValue(67), column) = calc.N1
						values(ConstantTable2.ConstantHashValue(7), column) = calc.N2
						values(ConstantTable2.ConstantHashValue(26), column) = calc.N
					Case 2
						calc.N2 = values(ConstantTable2.ConstantHashValue(7), column)
						calc.R = values(ConstantTable2.ConstantHashValue(12), column)
						' Rounding K1 up can push N1 past R*N2. For example, R = 1.5, N2 = 40 and
						' M1 = 7 give K1 = 9 and N1 = 63, not 60.
						calc.K1 = System.Math.Ceiling((calc.R * calc.N2 / calc.M1))
						calc.N1 = System.Math.Ceiling((calc.K1 * calc.M1))
						calc.N = calc.N1 + calc.N2
						values(ConstantTable2.ConstantHashValue(15), column) = calc.K1
						values(ConstantTable2.ConstantHashValue(67), column) = calc.N1
						values(ConstantTable2.ConstantHashValue(26), column) = calc.N
					Case 3
						calc.K1 = values(ConstantTable2.ConstantHashValue(15), column)
						calc.R = values(ConstantTable2.ConstantHashValue(12), column)
						calc.N1 = System.Math.Ceiling((calc.K1 * calc.M1))
						' N2 is N1 scaled by 1/R and rounded up. For example, K1 = 8, M1 = 5 and R
						' = 3 give N1 = 40 and N2 = 14.
						calc.N2 = System.Math.Ceiling((calc.K1 * calc.M1 / calc.R))
						calc.N = calc.N1 + calc.N2
						values(ConstantTable2.ConstantHashValue(67), column) = calc.N1
						values(ConstantTable2.ConstantHashValue(7), column) = calc.N2
						values(ConstantTable2.ConstantHashValue(26), column) = calc.N
				End Select

			' Only the allocation's fixed input is loaded here. ComputePower supplies N1 and N
			' later.
			Case ConstantTable2.ConstantHashValue(1)
				Select Case calc.Allocation
					Case 1
						calc.N2 = values(ConstantTable2.ConstantHashValue(7), column)
					Case 2
						calc.K1 = values(ConstantTable2.ConstantHashValue(15), column)
					Case 3
						calc.R = values(ConstantTable2.ConstantHashValue(12), column)
					Case 0
				End Select
		End Select

		' Marks settings active and clears ActAlpha, PowerTrial and both limits before any search
		' uses them.
		settings.Active = ConstantTable2.ConstantHashValue(1)
		settings.ActAlpha = ConstantTable2.ConstantKeyValue(5)
		settings.PowerTrial = ConstantTable2.ConstantKeyValue(5)
		lowerLimit = ConstantTable2.ConstantKeyValue(9)
		upperLimit = ConstantTable2.ConstantKeyValue(9)
	End Sub
End Module
