' Computes power for a two-group comparison of means with a margin, where one group is randomized
' in clusters; all working values live in a PowerTypes.CRMeanType passed by reference.
' LoadParameters must run first: it copies one column of the values grid into calc, derives SigmaB
' and SigmaW, sets or reads the cluster counts and group sizes, and resets the search fields in
' settings. ComputePower then rebuilds the sizes when needed, inflates the clustered group's
' variance by a design effect, and turns a critical t value into PowerTrial and BetaTrial.
Option Strict Off
Option Explicit On
Module ClusterDesignCalc

	Private Enum ClusterFieldIndexAlt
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
		SecondStageMean = 10
		ActiveFlag = 11
		TestTypeCode = 12
		AltHypoCode = 13
		AllocationCodeAlt = 14
		ClusterCountOne = 15
		TotalClusterCount = 16
	End Enum

	''' <summary>
	''' Returns a truncated start value inside the bracket low..high. Gap is tested in order against
	''' ConstantKeyValue(42), (44) and (46), and each tier steps up from low by gap times a table
	''' factor. Fix truncates toward zero, so Fix(17.6) gives 17 and -2.5 gives -2, not -3.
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
	''' Sets groupOne to clusters times clusterSize rounded up and total to groupOne plus groupTwo,
	''' which is only read. For example, 12 clusters of size 3.5 with groupTwo = 40 give 42 and 82.
	''' </summary>
	Private Sub ComputeSampleSizes(ByRef clusters As Double, ByRef clusterSize As Double, ByRef groupOne As Double, ByRef groupTwo As Double, ByRef total As Double)
		groupOne = System.Math.Ceiling((clusters * clusterSize))
		total = groupOne + groupTwo
	End Sub

	Private Sub ComputePower(ByRef calc As PowerTypes.CRMeanType)
		Dim distParam As Double
		Dim margin As Double
		Dim shift As Double
		Dim designEffect As Double
		Dim varianceOne As Double
		Dim varianceTwo As Double
		Dim noncentrality As Double
		Dim criticalUpper As Double
		Dim criticalLower As Double
		Dim clusterGroup As Integer

		' In solve mode 0 the sizes come from LoadParameters. In the other mode N1 and N are
		' rebuilt from K1.
		Select Case calc.InSolveFor
			Case 0
			Case ConstantTable2.ConstantHashValue(1)
				' Each allocation rebuilds N1 as K1*M1 rounded up. Allocation 0 copies N1 to N2,
				' allocations 1 and 2 keep the N2 already in calc, and allocation 3 sets N2 to
				' K1*M1/R rounded up, so K1 = 10, M1 = 5 and R = 2 give N = 50 + 25 = 75.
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

		distParam = ConstantTable2.ConstantKeyValue(65)
		margin = calc.NIM
		shift = calc.Delta
		' When margin minus shift equals ConstantKeyValue(5), the effect is rebuilt from a
		' multiple of Sigma instead of the entered Delta.
		If margin - shift = ConstantTable2.ConstantKeyValue(5) Then shift = ConstantTable2.ConstantKeyValue(66) * calc.Sigma
		' The design effect grows linearly with both Rho and M1, with M1 weighted by COV squared
		' plus ConstantKeyValue(0), and the whole term is scaled by Theta. Dividing a group's size
		' by it shrinks that group's effective size.
		designEffect = calc.Theta * ((calc.COV * calc.COV + ConstantTable2.ConstantKeyValue(0)) * calc.M1 - ConstantTable2.ConstantKeyValue(0)) * calc.Rho + ConstantTable2.ConstantKeyValue(0)

		varianceOne = calc.Sigma * calc.Sigma
		varianceTwo = calc.Sigma * calc.Sigma
		clusterGroup = calc.ClusTorC
		' ClusTorC 0 deflates N1 and ConstantHashValue(1) deflates N2. Any other value leaves
		' SigmaXbar as it was before this call.
		Select Case clusterGroup
			Case 0
				calc.SigmaXbar = System.Math.Sqrt(varianceOne / (calc.N1 / designEffect) + varianceTwo / calc.N2)
			Case ConstantTable2.ConstantHashValue(1)
				calc.SigmaXbar = System.Math.Sqrt(varianceOne / calc.N1 + varianceTwo / (calc.N2 / designEffect))
		End Select

		noncentrality = (margin - shift) / calc.SigmaXbar
		Select Case calc.AltHypo

			Case ConstantTable2.ConstantHashValue(1)
				' Because Xa is TCrit*SigmaXbar, the expression for criticalUpper reduces to
				' (TCrit*S - d)/S + d/S = TCrit. Power is therefore the noncentral t CDF at TCrit,
				' and beta is ConstantKeyValue(0) minus that power.
				calc.TCrit = ApproximationMath.StudentTQuantile(calc.Alpha, distParam)
				calc.Xa = calc.TCrit * calc.SigmaXbar
				criticalUpper = (calc.Xa - (margin - shift)) / calc.SigmaXbar + noncentrality
				calc.PowerTrial = ApproximationMath.NoncentralTCdf(criticalUpper, distParam, noncentrality)
				calc.BetaTrial = ConstantTable2.ConstantKeyValue(0) - calc.PowerTrial

			Case ConstantTable2.ConstantHashValue(2)
				' Here the quantile is taken at ConstantKeyValue(0) minus Alpha, and the CDF at
				' TCrit becomes BetaTrial instead. An AltHypo that matches neither case leaves
				' every result field unchanged.
				calc.TCrit = ApproximationMath.StudentTQuantile(ConstantTable2.ConstantKeyValue(0) - calc.Alpha, distParam)
				calc.Xa = calc.TCrit * calc.SigmaXbar
				criticalLower = (calc.Xa - (margin - shift)) / calc.SigmaXbar + noncentrality
				calc.BetaTrial = ApproximationMath.NoncentralTCdf(criticalLower, distParam, noncentrality)
				calc.PowerTrial = ConstantTable2.ConstantKeyValue(0) - calc.BetaTrial
		End Select
	End Sub

	Private Sub LoadParameters(ByRef status As Integer, ByRef errorCode As Integer, ByRef column As Integer, ByRef lowerLimit As Double, ByRef upperLimit As Double, ByRef calc As PowerTypes.CRMeanType, ByRef values(,) As Double, ByRef settings As PowerTypes.CRM2Type)
		status = ConstantTable2.ConstantHashValue(0)

		errorCode = ConstantTable2.ConstantHashValue(0)
		calc.TestType = settings.TestType
		calc.Alpha = values(ConstantTable2.ConstantHashValue(2), column)
		calc.Power = values(ConstantTable2.ConstantHashValue(1), column)
		calc.NIM = values(ConstantTable2.ConstantHashValue(24), column)
		calc.Delta = values(ConstantTable2.ConstantHashValue(25), column)
		calc.Sigma = values(ConstantTable2.ConstantHashValue(4), column)
		calc.Rho = values(ConstantTable2.ConstantHashValue(31), column)
		calc.Theta = values(ConstantTable2.ConstantHashValue(3), column)
		calc.COV = values(ConstantTable2.ConstantHashValue(6), column)
		calc.M1 = values(ConstantTable2.ConstantHashValue(8), column)
		calc.AltHypo = settings.AltHypo
		calc.InSolveFor = settings.InSolveFor
		calc.Allocation = settings.Allocation

		' SigmaB and SigmaW split Theta*Sigma^2 in parts proportional to Rho and to
		' ConstantKeyValue(0) minus Rho. If either test fails, both are set to
		' ConstantKeyValue(9). Abs keeps Sqrt from returning NaN on a negative product.
		If If(calc.Rho >= ConstantTable2.ConstantKeyValue(5), 0, 1) = ConstantTable2.ConstantHashValue(0) And calc.Theta > ConstantTable2.ConstantKeyValue(5) Then
			calc.SigmaB = System.Math.Sqrt(System.Math.Abs(calc.Rho * calc.Theta * calc.Sigma * calc.Sigma))
			calc.SigmaW = System.Math.Sqrt(System.Math.Abs((ConstantTable2.ConstantKeyValue(0) - calc.Rho) * calc.Theta * calc.Sigma * calc.Sigma))
		Else
			calc.SigmaB = ConstantTable2.ConstantKeyValue(9)
			calc.SigmaW = ConstantTable2.ConstantKeyValue(9)
		End If

		values(ConstantTable2.ConstantHashValue(48), column) = calc.SigmaB
		values(ConstantTable2.ConstantHashValue(18), column) = calc.SigmaW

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
						' K1 is rounded up before N1 is rebuilt, so N1 can exceed R*N2. For
						' example, R = 2, N2 = 50 and M1 = 3 give K1 = 34, N1 = 102 and N = 152.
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
						calc.N2 = System.Math.Ceiling((calc.K1 * calc.M1 / calc.R))
						calc.N = calc.N1 + calc.N2
						values(ConstantTable2.ConstantHashValue(67), column) = calc.N1
						values(ConstantTable2.ConstantHashValue(7), column) = calc.N2
						values(ConstantTable2.ConstantHashValue(26), column) = calc.N
				End Select

			' In this mode only the input the allocation holds fixed is read (N2, K1 or R).
			' ComputePower rebuilds N1 and N on every call.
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

		' Clears ActAlpha, PowerTrial and both limits in settings, so no values from an earlier
		' run remain there.
		settings.Active = ConstantTable2.ConstantHashValue(1)
		settings.ActAlpha = ConstantTable2.ConstantKeyValue(5)
		settings.PowerTrial = ConstantTable2.ConstantKeyValue(5)
		lowerLimit = ConstantTable2.ConstantKeyValue(9)
		upperLimit = ConstantTable2.ConstantKeyValue(9)
	End Sub
End Module
