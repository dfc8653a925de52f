' Sets up and evaluates clustered power and sample-size records. In CountPowerModule,
' XSpComSubs_Many_Sub3 resets a CRCountDetailType record and copies its inputs into column J of
' MultiArrayResults, and FHalteSingCR_CalcA turns L1, L2, the cluster counts and Rho into
' PowerTrial and BetaTrial under one of three alternatives. In GeeDetailModule,
' FHalteMultiCR_SampleSizeInit loads a GEETADCRConDetailType record from column J.
' FHalteMultiCR_AlphaCalc then derives power from a given Delta, while FHalteMultiCR_LOverD solves
' Delta for the target Beta from the same variance terms. Both setup routines call
' SurvivalPowerCalc.SumOfCeilingProducts, and all state travels in the ByRef records.
Option Strict Off
Option Explicit On
Module CountPowerModule
	Private Sub XSpComSubs_Many_Sub3(ByRef TempV As PowerTypes.CRCountDetailType, ByRef MultiArrayResults(,) As Double)

		Dim L1orD As Integer

		TempV.Finish = ConstantTable2.ConstantHashValue(0)
		TempV.iter = ConstantTable2.ConstantHashValue(0)
		TempV.Old1 = ConstantTable2.ConstantKeyValue(9)
		TempV.Old2 = ConstantTable2.ConstantKeyValue(9)
		TempV.BetaTrial = TempV.Beta
		TempV.Power = ConstantTable2.ConstantKeyValue(0) - TempV.Beta
		L1orD = TempV.L1orDFlag

		' Row ConstantHashValue(15) gets L1 when the flag is 0 and D when it equals
		' ConstantHashValue(1); any other flag leaves that row untouched, while L1 is written to
		' row ConstantHashValue(31) regardless.
		If L1orD = 0 Then
			MultiArrayResults(ConstantTable2.ConstantHashValue(15), TempV.J) = TempV.L1
		ElseIf L1orD = ConstantTable2.ConstantHashValue(1) Then
			MultiArrayResults(ConstantTable2.ConstantHashValue(15), TempV.J) = TempV.D
		End If
		MultiArrayResults(ConstantTable2.ConstantHashValue(31), TempV.J) = TempV.L1

		MultiArrayResults(ConstantTable2.ConstantHashValue(8), TempV.J) = TempV.L2
		MultiArrayResults(ConstantTable2.ConstantHashValue(3), TempV.J) = TempV.D
		MultiArrayResults(ConstantTable2.ConstantHashValue(2), TempV.J) = TempV.Alpha
		MultiArrayResults(ConstantTable2.ConstantHashValue(1), TempV.J) = TempV.Beta
		MultiArrayResults(ConstantTable2.ConstantHashValue(25), TempV.J) = TempV.Rho
		' CSAve fills two argument positions; the rows written after this call take their values
		' from TempV as the call leaves it.
		SurvivalPowerCalc.SumOfCeilingProducts(TempV.K1, TempV.K2, TempV.KK2, TempV.K, TempV.CSAve, TempV.CSAve, TempV.MM2, TempV.N1, TempV.N2, TempV.N)
		MultiArrayResults(ConstantTable2.ConstantHashValue(6), TempV.J) = TempV.CSAve
		MultiArrayResults(ConstantTable2.ConstantHashValue(24), TempV.J) = TempV.CSCV
		MultiArrayResults(ConstantTable2.ConstantHashValue(7), TempV.J) = TempV.K2
		MultiArrayResults(ConstantTable2.ConstantHashValue(12), TempV.J) = TempV.K1
		MultiArrayResults(ConstantTable2.ConstantHashValue(48), TempV.J) = TempV.KK2
		MultiArrayResults(ConstantTable2.ConstantHashValue(68), TempV.J) = TempV.MM2
		MultiArrayResults(ConstantTable2.ConstantHashValue(18), TempV.J) = TempV.N1
		MultiArrayResults(ConstantTable2.ConstantHashValue(67), TempV.J) = TempV.N2
		MultiArrayResults(ConstantTable2.ConstantHashValue(26), TempV.J) = TempV.N

	End Sub
	''' <summary>
	''' Computes power in one pass; unless both K1 and L1 exceed ConstantKeyValue(5), BetaTrial and
	''' PowerTrial are both set to ConstantKeyValue(9) and no quantile is taken.
	''' </summary>
	Private Sub FHalteSingCR_CalcA(ByRef FAlphaBetaPowerTemp As PowerTypes.CRCountDetailType)

		Dim NotNeeded As Integer
		Dim LHSTemp2 As Double
		Dim VarPSingle, ClusterFactor, LDiff, Delta_No As Double
		Dim IAlt As Integer
		Dim ZCrit, Arg, Prob As Double
		Dim ZLower, ArgLower, PowerLower As Double
		Dim ZUpper, ArgUpper, PowerUpper As Double

		If FAlphaBetaPowerTemp.K1 > ConstantTable2.ConstantKeyValue(5) And FAlphaBetaPowerTemp.L1 > ConstantTable2.ConstantKeyValue(5) Then
			NotNeeded = 0
		Else
			NotNeeded = 1
		End If
		If NotNeeded = 0 Then
			' VarPSingle equals L1*KK2/K1 + L2: K1 10, KK2 20, L1 2 and L2 1 give LHSTemp2 0.5 and
			' VarPSingle 5. A KK2 of zero yields an infinite ratio rather than an exception, since
			' / works in Double.
			LHSTemp2 = FAlphaBetaPowerTemp.K1 / FAlphaBetaPowerTemp.KK2

			VarPSingle = FAlphaBetaPowerTemp.L1 / LHSTemp2 + FAlphaBetaPowerTemp.L2
			ClusterFactor = (ConstantTable2.ConstantKeyValue(0) - FAlphaBetaPowerTemp.Rho) / FAlphaBetaPowerTemp.CSAve + FAlphaBetaPowerTemp.Rho + FAlphaBetaPowerTemp.Rho * FAlphaBetaPowerTemp.CSCV * FAlphaBetaPowerTemp.CSCV
			LDiff = FAlphaBetaPowerTemp.L1 - FAlphaBetaPowerTemp.L2
			' Abs applies only inside the root, so the sign of LDiff carries into Delta_No and
			' moves the one-sided results in opposite directions.
			Delta_No = Math.Sqrt(Math.Abs(FAlphaBetaPowerTemp.KK2 / (VarPSingle * ClusterFactor))) * LDiff
			IAlt = FAlphaBetaPowerTemp.AltHypo

			If IAlt = ConstantTable2.ConstantHashValue(1) Then
				ZCrit = ApproximationMath.StandardNormalQuantile(FAlphaBetaPowerTemp.Alpha)
				Arg = Delta_No - ZCrit
				' In this branch BetaTrial receives the same value as PowerTrial, whereas in the
				' other branches it is the complement.
				FAlphaBetaPowerTemp.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(Arg)
				FAlphaBetaPowerTemp.BetaTrial = FAlphaBetaPowerTemp.PowerTrial
			ElseIf IAlt = ConstantTable2.ConstantHashValue(2) Then
				Prob = ConstantTable2.ConstantKeyValue(0) - FAlphaBetaPowerTemp.Alpha
				ZCrit = ApproximationMath.StandardNormalQuantile(Prob)
				Arg = Delta_No - ZCrit
				FAlphaBetaPowerTemp.PowerTrial = ApproximationMath.StandardNormalCdf(Arg)
				FAlphaBetaPowerTemp.BetaTrial = ConstantTable2.ConstantKeyValue(0) - FAlphaBetaPowerTemp.PowerTrial
			Else
				Prob = FAlphaBetaPowerTemp.Alpha / ConstantTable2.ConstantKeyValue(8)
				ZLower = ApproximationMath.StandardNormalQuantile(Prob)
				ArgLower = Delta_No - ZLower
				PowerLower = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(ArgLower)
				Prob = ConstantTable2.ConstantKeyValue(0) - FAlphaBetaPowerTemp.Alpha / ConstantTable2.ConstantKeyValue(8)
				ZUpper = ApproximationMath.StandardNormalQuantile(Prob)
				ArgUpper = Delta_No - ZUpper
				PowerUpper = ApproximationMath.StandardNormalCdf(ArgUpper)
				' Abs keeps the combined power non-negative whichever tail term is larger.
				FAlphaBetaPowerTemp.PowerTrial = System.Math.Abs(-PowerLower + PowerUpper)
				FAlphaBetaPowerTemp.BetaTrial = ConstantTable2.ConstantKeyValue(0) - FAlphaBetaPowerTemp.PowerTrial
			End If
		Else
			FAlphaBetaPowerTemp.BetaTrial = ConstantTable2.ConstantKeyValue(9)
			FAlphaBetaPowerTemp.PowerTrial = ConstantTable2.ConstantKeyValue(9)
		End If

	End Sub
	''' <summary>
	''' Names slots 0 to 18; most are named only by position.
	''' </summary>
	Private Enum CountStateIndex As Integer
		Start = 0
		SlotOne = 1
		Alpha = 2
		SlotThree = 3
		SlotFour = 4
		SlotFive = 5
		SlotSix = 6
		SlotSeven = 7
		SlotEight = 8
		SlotNine = 9
		Power = 10
		D = 11
		SlotTwelve = 12
		SlotThirteen = 13
		N1 = 14
		SlotFifteen = 15
		N = 16
		SlotSeventeen = 17
		SlotEighteen = 18
	End Enum
	''' <summary>
	''' Names the two L1orDFlag values; the literal 0 tested in XSpComSubs_Many_Sub3 matches L1.
	''' </summary>
	Private Enum CountFlagKind As Integer
		L1 = 0
		D = 1
	End Enum
End Module
Module GeeDetailModule
	''' <summary>
	''' Copies column J into TempV; when SolveFor equals ConstantHashValue(1), Power is set to
	''' ConstantKeyValue(5) instead of being derived from Beta. Miss and MissProp are both read from
	''' row ConstantHashValue(25).
	''' </summary>
	Private Sub FHalteMultiCR_SampleSizeInit(ByVal SolveFor As Integer, ByVal J As Integer, ByRef MultiArrayResults(,) As Double, ByVal Alt As Integer, ByRef TempV As SampleSizeCalc.GEETADCRConDetailType)

		TempV.AltHypo = Alt
		TempV.Beta = MultiArrayResults(ConstantTable2.ConstantHashValue(1), J)
		If SolveFor = ConstantTable2.ConstantHashValue(1) Then
			TempV.Power = ConstantTable2.ConstantKeyValue(5)
		Else
			TempV.Power = ConstantTable2.ConstantKeyValue(0) - TempV.Beta
		End If
		TempV.Alpha = MultiArrayResults(ConstantTable2.ConstantHashValue(2), J)
		TempV.Miss = MultiArrayResults(ConstantTable2.ConstantHashValue(25), J)
		TempV.K1 = MultiArrayResults(ConstantTable2.ConstantHashValue(12), J)
		TempV.K2 = MultiArrayResults(ConstantTable2.ConstantHashValue(7), J)
		TempV.Delta = MultiArrayResults(ConstantTable2.ConstantHashValue(8), J)
		TempV.Sigma = MultiArrayResults(ConstantTable2.ConstantHashValue(6), J)
		TempV.M = MultiArrayResults(ConstantTable2.ConstantHashValue(15), J)
		SurvivalPowerCalc.SumOfCeilingProducts(TempV.K1, TempV.K2, TempV.KK2, TempV.K, TempV.M, TempV.M, TempV.MM2, TempV.N1, TempV.N2, TempV.N)
		' Written after SumOfCeilingProducts, in which M fills two argument positions, so the row
		' holds KK2 as that call leaves it.
		MultiArrayResults(ConstantTable2.ConstantHashValue(3), J) = TempV.KK2
		TempV.Rho = MultiArrayResults(ConstantTable2.ConstantHashValue(24), J)
		TempV.MissProp = MultiArrayResults(ConstantTable2.ConstantHashValue(25), J)

	End Sub
	Private Sub FHalteMultiCR_AlphaCalc(ByRef FAlphaBetaPowerTemp As SampleSizeCalc.GEETADCRConDetailType)

		Dim Divisor As Double
		Dim Prob As Double
		Dim ZCrit As Double
		Dim DeltaValue As Double
		Dim RbarVar, SigmaSquared, ClusterCount As Double
		Dim EffectiveSize, ClusterVar As Double
		Dim Numerator, Denominator As Double
		Dim aaa As Object

		' A larger AltHypo divides Alpha by more before the quantile is taken.
		Divisor = FAlphaBetaPowerTemp.AltHypo + ConstantTable2.ConstantHashValue(1)

		Prob = ConstantTable2.ConstantKeyValue(0) - FAlphaBetaPowerTemp.Alpha / Divisor
		ZCrit = ApproximationMath.StandardNormalQuantile(Prob)

		DeltaValue = FAlphaBetaPowerTemp.Delta
		' Rbar is K1/(K1+KK2), so K1 10 and KK2 30 give 0.25. K and N are overwritten on the
		' record, and K 40 with M 5 gives N 200.
		FAlphaBetaPowerTemp.Rbar = FAlphaBetaPowerTemp.K1 / (FAlphaBetaPowerTemp.K1 + FAlphaBetaPowerTemp.KK2)
		RbarVar = FAlphaBetaPowerTemp.Rbar * (ConstantTable2.ConstantKeyValue(0) - FAlphaBetaPowerTemp.Rbar)
		SigmaSquared = FAlphaBetaPowerTemp.Sigma * FAlphaBetaPowerTemp.Sigma
		FAlphaBetaPowerTemp.K = FAlphaBetaPowerTemp.K1 + FAlphaBetaPowerTemp.KK2
		FAlphaBetaPowerTemp.N = FAlphaBetaPowerTemp.K * FAlphaBetaPowerTemp.M
		ClusterCount = FAlphaBetaPowerTemp.K
		' ConstantKeyValue(0) - MissProp enters Numerator squared through EffectiveSize but
		' Denominator only once through ClusterVar.
		EffectiveSize = (ConstantTable2.ConstantKeyValue(0) - FAlphaBetaPowerTemp.MissProp) * FAlphaBetaPowerTemp.M
		ClusterVar = (FAlphaBetaPowerTemp.M * FAlphaBetaPowerTemp.M * FAlphaBetaPowerTemp.Rho + FAlphaBetaPowerTemp.M * (ConstantTable2.ConstantKeyValue(0) - FAlphaBetaPowerTemp.Rho)) * (ConstantTable2.ConstantKeyValue(0) - FAlphaBetaPowerTemp.MissProp)
		Numerator = ClusterCount * EffectiveSize * EffectiveSize * RbarVar
		Denominator = SigmaSquared * ClusterVar
		' aaa is an Object under Option Strict Off, so it is passed late-bound to
		' StandardNormalCdf. Abs makes the direction of Delta irrelevant.
		aaa = System.Math.Abs(DeltaValue) * System.Math.Sqrt(Numerator / Denominator) - ZCrit

		' For example, Delta -0.5, Numerator/Denominator 16 and ZCrit 2 give an argument of 0;
		' PowerTrial is then taken from BetaTrial.
		FAlphaBetaPowerTemp.BetaTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(aaa)
		FAlphaBetaPowerTemp.PowerTrial = ConstantTable2.ConstantKeyValue(0) - FAlphaBetaPowerTemp.BetaTrial

	End Sub
	''' <summary>
	''' Reuses the Numerator and Denominator of FHalteMultiCR_AlphaCalc but solves Delta = (ZAlpha +
	''' ZBeta) / sqrt(Numerator/Denominator), so a sum of 3 over a root of 1.5 gives 2. K and N are
	''' overwritten here as well.
	''' </summary>
	Private Sub FHalteMultiCR_LOverD(ByRef FAlphaBetaPowerTemp As SampleSizeCalc.GEETADCRConDetailType)

		Dim Divisor As Double
		Dim Prob As Double
		Dim ZAlpha, ZBeta As Double
		Dim RbarVar, SigmaSquared, ClusterCount As Double
		Dim EffectiveSize, ClusterVar As Double
		Dim Numerator, Denominator As Double

		Divisor = FAlphaBetaPowerTemp.AltHypo + ConstantTable2.ConstantHashValue(1)

		Prob = ConstantTable2.ConstantKeyValue(0) - FAlphaBetaPowerTemp.Alpha / Divisor
		ZAlpha = ApproximationMath.StandardNormalQuantile(Prob)
		Prob = ConstantTable2.ConstantKeyValue(0) - FAlphaBetaPowerTemp.Beta
		ZBeta = ApproximationMath.StandardNormalQuantile(Prob)

		FAlphaBetaPowerTemp.Rbar = FAlphaBetaPowerTemp.K1 / (FAlphaBetaPowerTemp.K1 + FAlphaBetaPowerTemp.KK2)
		RbarVar = FAlphaBetaPowerTemp.Rbar * (ConstantTable2.ConstantKeyValue(0) - FAlphaBetaPowerTemp.Rbar)
		SigmaSquared = FAlphaBetaPowerTemp.Sigma * FAlphaBetaPowerTemp.Sigma
		FAlphaBetaPowerTemp.K = FAlphaBetaPowerTemp.K1 + FAlphaBetaPowerTemp.KK2
		FAlphaBetaPowerTemp.N = FAlphaBetaPowerTemp.K * FAlphaBetaPowerTemp.M
		ClusterCount = FAlphaBetaPowerTemp.K
		EffectiveSize = (ConstantTable2.ConstantKeyValue(0) - FAlphaBetaPowerTemp.MissProp) * FAlphaBetaPowerTemp.M
		ClusterVar = (FAlphaBetaPowerTemp.M * FAlphaBetaPowerTemp.M * FAlphaBetaPowerTemp.Rho + FAlphaBetaPowerTemp.M * (ConstantTable2.ConstantKeyValue(0) - FAlphaBetaPowerTemp.Rho)) * (ConstantTable2.ConstantKeyValue(0) - FAlphaBetaPowerTemp.MissProp)
		Numerator = ClusterCount * EffectiveSize * EffectiveSize * RbarVar
		Denominator = SigmaSquared * ClusterVar

		' Delta and BetaTrial keep ConstantKeyValue(9) unless Denominator differs from
		' ConstantKeyValue(5) and the root exceeds it; only then is BetaTrial set to the target
		' Beta.
		FAlphaBetaPowerTemp.Delta = ConstantTable2.ConstantKeyValue(9)
		FAlphaBetaPowerTemp.BetaTrial = ConstantTable2.ConstantKeyValue(9)
		If Denominator <> ConstantTable2.ConstantKeyValue(5) Then
			If System.Math.Sqrt(System.Math.Abs(Numerator / Denominator)) > ConstantTable2.ConstantKeyValue(5) Then
				FAlphaBetaPowerTemp.Delta = (ZAlpha + ZBeta) / System.Math.Sqrt(Numerator / Denominator)
				FAlphaBetaPowerTemp.BetaTrial = FAlphaBetaPowerTemp.Beta
			End If
		End If

	End Sub
	''' <summary>
	''' Names slots 0 to 14; most are named only by position.
	''' </summary>
	Private Enum GeeStateIndex As Integer
		Start = 0
		SlotOne = 1
		Alpha = 2
		SlotThree = 3
		SlotFour = 4
		M = 5
		D = 6
		SlotSeven = 7
		SlotEight = 8
		SlotNine = 9
		SlotTen = 10
		SlotEleven = 11
		N = 12
		SlotThirteen = 13
		SlotFourteen = 14
	End Enum
End Module
