' Settles the inputs of a stratified equivalence power calculation and computes its trial beta and
' power. X3generalSub_1_Equiv resets a PASSEquivRType record, replaces Alpha, OR0 and OR1 with
' defaults when they are at or below ConstantKeyValue(5), and copies the settled values into
' column J of MultiArrayResults. FHalteSingEquivRankSum_CalcAProb reads that record together with
' the per-stratum entries, writes P10 and P11 back into each entry, and leaves BetaTrial and
' PowerTrial on the record. No module-level state is kept; everything passes through the ByRef
' arguments.
Option Strict Off
Option Explicit On
Module PassEquivalenceModule
	''' <summary>
	''' Defaults are applied before the writes to MultiArrayResults, so column J records the
	''' substituted values, not the raw inputs. Finish, iter, Old1 and Old2 are reset on every call,
	''' so nothing carries over from an earlier run on the same record.
	''' </summary>
	Private Sub X3generalSub_1_Equiv(ByRef DoledTempV As AdjustmentModels.PASSEquivRType, ByRef MultiArrayResults(,) As Double)

		DoledTempV.Finish = ConstantTable2.ConstantHashValue(0)
		DoledTempV.iter = ConstantTable2.ConstantHashValue(0)
		DoledTempV.Old1 = ConstantTable2.ConstantKeyValue(9)
		DoledTempV.Old2 = ConstantTable2.ConstantKeyValue(9)
		If DoledTempV.Alpha <= ConstantTable2.ConstantKeyValue(5) Then
			DoledTempV.Alpha = ConstantTable2.ConstantKeyValue(55)
		End If

		If DoledTempV.OR0 <= ConstantTable2.ConstantKeyValue(5) Then
			DoledTempV.OR0 = ConstantTable2.ConstantKeyValue(0)
		End If
		If DoledTempV.OR1 <= ConstantTable2.ConstantKeyValue(5) Then
			DoledTempV.OR1 = ConstantTable2.ConstantKeyValue(37)
		End If
		' Checked after both defaults, so a defaulted OR1 that equals OR0 is rescaled from OR0 as
		' well.
		If DoledTempV.OR1 = DoledTempV.OR0 Then
			DoledTempV.OR1 = DoledTempV.OR0 * ConstantTable2.ConstantKeyValue(37)
		End If
		DoledTempV.BetaTrial = DoledTempV.Beta

		DoledTempV.Power = ConstantTable2.ConstantKeyValue(0) - DoledTempV.Beta
		MultiArrayResults(ConstantTable2.ConstantHashValue(7), DoledTempV.J) = DoledTempV.OR1
		MultiArrayResults(ConstantTable2.ConstantHashValue(2), DoledTempV.J) = DoledTempV.Alpha
		MultiArrayResults(ConstantTable2.ConstantHashValue(1), DoledTempV.J) = DoledTempV.Beta
		MultiArrayResults(ConstantTable2.ConstantHashValue(12), DoledTempV.J) = DoledTempV.M
		MultiArrayResults(ConstantTable2.ConstantHashValue(15), DoledTempV.J) = DoledTempV.Rho

	End Sub
	Private Sub FHalteSingEquivRankSum_CalcAProb(ByRef DoledTempV As AdjustmentModels.PASSEquivRType, ByRef bftTemp() As PowerTypes.StrataType, ByVal StrataStuffTempProc As PowerTypes.PassP2Type)

		Dim NumStrata As Integer
		Dim Correction As Double
		Dim PooledVarSum, DiffSum, AltVarSum As Double
		Dim OddsProduct, PooledProb, DesignEffect As Double
		Dim PooledVariance, AltVariance, ProbDiff As Double
		Dim i As Integer
		Dim SigmaNull, SigmaAlt, MeanDiff As Double
		Dim prob1, t1, ZLower, ZUpper As Double
		Dim RootN, Arg As Double
		Dim PowerLower, PowerUpper As Double

		NumStrata = StrataStuffTempProc.NumStrata

		If DoledTempV.CC = ConstantTable2.ConstantHashValue(1) Then
			'this is the only check on cc
			Correction = ConstantTable2.ConstantKeyValue(11)
		Else
			Correction = ConstantTable2.ConstantKeyValue(5)
		End If

		PooledVarSum = ConstantTable2.ConstantKeyValue(5)
		DiffSum = ConstantTable2.ConstantKeyValue(5)
		AltVarSum = ConstantTable2.ConstantKeyValue(5)
		' P1, P2 and NumClusters are reset because the loop only adds to them; without this a
		' second call would accumulate onto the first.
		DoledTempV.P1 = ConstantTable2.ConstantKeyValue(5)
		DoledTempV.P2 = ConstantTable2.ConstantKeyValue(5)
		DoledTempV.NumClusters = ConstantTable2.ConstantHashValue(0)

		' bftTemp must be indexable up to NumStrata; if NumStrata is below the start index the
		' loop never runs and every sum keeps its starting value.
		For i = ConstantTable2.ConstantHashValue(1) To NumStrata
			With bftTemp(i)
				' P10 and P11 come from the stratum's P2 by the same formula, using OR0 and OR1
				' respectively, while P1 and P2 on the record become Frac-weighted sums of P11 and
				' the stratum P2.
				OddsProduct = DoledTempV.OR0 * .P2
				.P10 = OddsProduct / (ConstantTable2.ConstantKeyValue(0) - .P2 + OddsProduct)
				DoledTempV.P2 = DoledTempV.P2 + .P2 * .Frac
				OddsProduct = DoledTempV.OR1 * .P2
				.P11 = OddsProduct / (ConstantTable2.ConstantKeyValue(0) - .P2 + OddsProduct)
				DoledTempV.P1 = DoledTempV.P1 + .P11 * .Frac
				PooledProb = (.P11 + .P2) / ConstantTable2.ConstantKeyValue(8)
				DesignEffect = DoledTempV.Rho * .NMean + DoledTempV.Rho * .NCV * .NCV * .NMean + (ConstantTable2.ConstantKeyValue(0) - DoledTempV.Rho)
				PooledVariance = PooledProb * (ConstantTable2.ConstantKeyValue(0) - PooledProb)
				AltVariance = .P11 * (ConstantTable2.ConstantKeyValue(0) - .P11) + .P2 * (ConstantTable2.ConstantKeyValue(0) - .P2)
				ProbDiff = .P11 - .P2
				PooledVarSum = PooledVarSum + .Frac * (DesignEffect * PooledVariance)
				AltVarSum = AltVarSum + .Frac * (DesignEffect * AltVariance)
				DiffSum = DiffSum + .Frac * ProbDiff
				' CInt rounds after each stratum, so the total is a sum of rounded steps: Frac
				' 0.5, N 100 and NMean 10 add exactly 5, but fractional contributions are rounded
				' one stratum at a time.
				DoledTempV.NumClusters = CInt(DoledTempV.NumClusters + .Frac * DoledTempV.N / .NMean)
			End With
		Next i

		SigmaNull = System.Math.Sqrt(System.Math.Abs(PooledVarSum)) / ConstantTable2.ConstantKeyValue(8)
		SigmaAlt = System.Math.Sqrt(System.Math.Abs(AltVarSum) / ConstantTable2.ConstantKeyValue(59))
		MeanDiff = System.Math.Abs(DiffSum) / ConstantTable2.ConstantKeyValue(50)

		' ConstantHashValue(1) uses the Alpha quantile, ConstantHashValue(2) the quantile of
		' ConstantKeyValue(0) minus Alpha, and any other AltHypo is two-sided, taking a lower and
		' an upper quantile.
		Select Case DoledTempV.AltHypo
			Case ConstantTable2.ConstantHashValue(1)
				prob1 = DoledTempV.Alpha
				t1 = ApproximationMath.StandardNormalQuantile(prob1)
			Case ConstantTable2.ConstantHashValue(2)
				prob1 = ConstantTable2.ConstantKeyValue(0) - DoledTempV.Alpha
				t1 = ApproximationMath.StandardNormalQuantile(prob1)
			Case Else
				prob1 = DoledTempV.Alpha / ConstantTable2.ConstantKeyValue(8)
				ZLower = ApproximationMath.StandardNormalQuantile(prob1)
				Arg = ConstantTable2.ConstantKeyValue(0) - prob1
				ZUpper = ApproximationMath.StandardNormalQuantile(Arg)
		End Select

		RootN = System.Math.Sqrt(System.Math.Abs(DoledTempV.N))
		Select Case DoledTempV.AltHypo
			Case ConstantTable2.ConstantHashValue(1)
				Arg = (MeanDiff * RootN - t1 * SigmaNull + Correction) / SigmaAlt
				DoledTempV.BetaTrial = ApproximationMath.StandardNormalCdf(Arg)
			Case ConstantTable2.ConstantHashValue(2)
				Arg = (t1 * SigmaNull - MeanDiff * RootN + Correction) / SigmaAlt
				DoledTempV.BetaTrial = ApproximationMath.StandardNormalCdf(Arg)
			Case Else
				Arg = (MeanDiff * RootN - ZLower * SigmaNull + Correction) / SigmaAlt
				PowerLower = ApproximationMath.StandardNormalCdf(Arg)
				Arg = (ZUpper * SigmaNull - MeanDiff * RootN + Correction) / SigmaAlt
				PowerUpper = ApproximationMath.StandardNormalCdf(Arg)
				DoledTempV.BetaTrial = PowerLower + PowerUpper - ConstantTable2.ConstantKeyValue(0)
		End Select

		DoledTempV.PowerTrial = ConstantTable2.ConstantKeyValue(0) - DoledTempV.BetaTrial

	End Sub
	''' <summary>
	''' Names slots 0 to 6; only Alpha, N and Power have descriptive names.
	''' </summary>
	Private Enum PassStateIndex As Integer
		Start = 0
		SlotOne = 1
		Alpha = 2
		N = 3
		SlotFour = 4
		SlotFive = 5
		Power = 6
	End Enum
End Module
