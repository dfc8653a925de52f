' Simulates equivalence tests for power analysis, and searches sample sizes against a noncentral F
' power calculation. LoadTrialInputs reads one trial column of InDat into the shared simulation
' record. It recomputes group mean differences from the mixture parameters, sets the equivalence
' bounds and writes the derived means back into InDat. RunEquivalenceSimulation then rebuilds
' difference samples for each trial, runs each active test as a pair of one-sided tests, and turns
' the rejection counts into power, beta and alpha rates. ComputeEquivalenceStatistics turns two
' samples into lower and upper test statistics for four variants, or hands off to
' PowerTestCalculator. SearchMaximumPower and SearchMinimumPower step N1 upward through
' ComputePowerPoint, restart each pass from the last accepted size with a new step, and log each
' attempt to the panel notes.
Option Strict Off
Option Explicit On 

Module SimulationMath2
	
	''' <summary>
	''' Fills TLo and TUp with the difference between the two sample centres, minus each equivalence
	''' bound, divided by a standard error; IMeanDiff picks how the centre, the error and DF are
	''' built. Samples are read from index ConstantHashValue(1) through N1 or N2. When the size
	''' checks fail, cases 0, 2 and 3 set both outputs to ConstantKeyValue(9). When the standard
	''' error is not above ConstantKeyValue(5), cases 0 to 3 also set both outputs to that value.
	''' </summary>
	Public Sub ComputeEquivalenceStatistics(ByRef IMeanDiff As Integer, ByRef N1 As Integer, ByRef N2 As Integer, ByRef EqLo As Double, ByRef EqUp As Double, ByRef YA1 As Double(), ByRef YB1 As Double(), ByRef NCount As Integer, ByRef TLo As Double, ByRef TUp As Double, ByRef Alpha As Double, ByRef DF As Double)
		
		Dim Tmp, S1, S2, SumY, SumY2, M, S As Double
		Dim TS As Double
		Dim I, J, IZero, JZero As Integer
		Dim StopNow As Integer
		Dim Groups() As PowerTypes.WinsorType
		Dim Sorted() As Double
		
		Dim DN1, DN2 As Double
		
		DN1 = N1
		DN2 = N2
		
		Select Case IMeanDiff
			
			Case 0 'Pooled variance
				If N1 + N2 < ConstantTable2.ConstantHashValue(12) Or N1 < ConstantTable2.ConstantHashValue(1) Or N2 < ConstantTable2.ConstantHashValue(1) Then TLo = ConstantTable2.ConstantKeyValue(9) : TUp = ConstantTable2.ConstantKeyValue(9) : Exit Sub
				
				' Each group takes two passes: the first finds its mean, the second sums squared
				' deviations about it. S2 and SumY2 end up holding the sums of squares; M is the
				' first group's mean and S, despite its name, the second group's mean.
				S1 = ConstantTable2.ConstantKeyValue(5)
				S2 = ConstantTable2.ConstantKeyValue(5)
				For I = ConstantTable2.ConstantHashValue(1) To N1
					S1 = S1 + YA1(I)
				Next 
				M = S1 / DN1
				For I = ConstantTable2.ConstantHashValue(1) To N1
					Tmp = YA1(I) - M
					S2 = S2 + Tmp * Tmp
				Next 
				
				SumY = ConstantTable2.ConstantKeyValue(5)
				SumY2 = ConstantTable2.ConstantKeyValue(5)
				For I = ConstantTable2.ConstantHashValue(1) To N2
					SumY = SumY + YB1(I)
				Next 
				S = SumY / DN2
				For I = ConstantTable2.ConstantHashValue(1) To N2
					Tmp = YB1(I) - S
					SumY2 = SumY2 + Tmp * Tmp
				Next 
				
				' The combined sum of squares over the reduced total count, scaled by the sum of
				' reciprocal sizes, gives the squared standard error. Abs keeps Sqrt from
				' receiving a negative value.
				TS = (S2 + SumY2) / (DN1 + DN2 - ConstantTable2.ConstantKeyValue(8))
				TS = TS * (ConstantTable2.ConstantKeyValue(0) / DN1 + ConstantTable2.ConstantKeyValue(0) / DN2)
				TS = System.Math.Sqrt(System.Math.Abs(TS))
				
				' TLo measures the distance above the lower bound and TUp the distance from the
				' upper bound, in standard-error units. For example, means 5 and 3 with bounds -1
				' and 1 and TS 0.5 give TLo = (2+1)/0.5 = 6 and TUp = (2-1)/0.5 = 2.
				If TS > ConstantTable2.ConstantKeyValue(5) Then
					TLo = M - S - EqLo
					TUp = M - S - EqUp
					TLo = TLo / TS
					TUp = TUp / TS
				Else
					TLo = ConstantTable2.ConstantKeyValue(9)
					TUp = ConstantTable2.ConstantKeyValue(9)
				End If
				
				Exit Sub
				
			Case 1 'Welch Approximation
				If N1 + N2 < ConstantTable2.ConstantHashValue(12) Or N1 < ConstantTable2.ConstantHashValue(1) Or N2 < ConstantTable2.ConstantHashValue(1) Then Exit Sub
				
				S1 = ConstantTable2.ConstantKeyValue(5)
				S2 = ConstantTable2.ConstantKeyValue(5)
				For I = ConstantTable2.ConstantHashValue(1) To N1
					S1 = S1 + YA1(I)
				Next 
				M = S1 / DN1
				For I = ConstantTable2.ConstantHashValue(1) To N1
					Tmp = YA1(I) - M
					S2 = S2 + Tmp * Tmp
				Next 
				
				SumY = ConstantTable2.ConstantKeyValue(5)
				SumY2 = ConstantTable2.ConstantKeyValue(5)
				For I = ConstantTable2.ConstantHashValue(1) To N2
					SumY = SumY + YB1(I)
				Next 
				S = SumY / DN2
				For I = ConstantTable2.ConstantHashValue(1) To N2
					Tmp = YB1(I) - S
					SumY2 = SumY2 + Tmp * Tmp
				Next 
				
				' S1 and SumY are reused to hold the per-group variance estimates. S2 and SumY2
				' then become each variance divided by its group size, and their sum under the
				' square root is the unpooled standard error.
				S1 = S2 / (DN1 - ConstantTable2.ConstantKeyValue(0))
				SumY = SumY2 / (DN2 - ConstantTable2.ConstantKeyValue(0))
				S2 = S1 / DN1
				SumY2 = SumY / DN2
				
				TS = System.Math.Sqrt(S2 + SumY2)
				
				' DF raises the summed error terms to the ConstantKeyValue(8) power. It then
				' divides by each term squared over its group size less ConstantKeyValue(0), so
				' each group's variance weighs in separately.
				DF = System.Math.Pow(S2 + SumY2, ConstantTable2.ConstantKeyValue(8))
				DF = DF / (S2 * S2 / (DN1 - ConstantTable2.ConstantKeyValue(0)) + SumY2 * SumY2 / (DN2 - ConstantTable2.ConstantKeyValue(0)))
				
				If TS > ConstantTable2.ConstantKeyValue(5) Then
					TLo = M - S - EqLo
					TUp = M - S - EqUp
					TLo = TLo / TS
					TUp = TUp / TS
				Else
					TLo = ConstantTable2.ConstantKeyValue(9)
					TUp = ConstantTable2.ConstantKeyValue(9)
				End If
				
				Exit Sub
				
			Case 2 'Trimmed means with pooled Winsorized variance
				If N1 + N2 < ConstantTable2.ConstantHashValue(12) Or N1 < ConstantTable2.ConstantHashValue(1) Or N2 < ConstantTable2.ConstantHashValue(1) Then TLo = ConstantTable2.ConstantKeyValue(9) : TUp = ConstantTable2.ConstantKeyValue(9) : Exit Sub
				
				StopNow = ConstantTable2.ConstantHashValue(0)
				' Groups is sized from ConstantHashValue(12), but only the entries at
				' ConstantHashValue(1) and ConstantHashValue(2) are filled and read. Each of those
				' entries holds one sample's trimming counts, sums and means.
				ReDim Groups(ConstantTable2.ConstantHashValue(12) - 1)
				
				Groups(ConstantTable2.ConstantHashValue(1)).N = N1
				Groups(ConstantTable2.ConstantHashValue(2)).N = N2
				
				For I = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(2)
					With Groups(I)
						'Winsorize sample group
						.G = CInt(Int(Alpha * .N))
						' G is Int(Alpha*N), the count cut from each end, and is raised to at
						' least ConstantHashValue(1). For example, Alpha 0.2 and N 12 give G =
						' Int(2.4) = 2, JZero = 10 and H = 8 kept values.
						If .G < ConstantTable2.ConstantHashValue(1) Then .G = ConstantTable2.ConstantHashValue(1)
						IZero = .G + ConstantTable2.ConstantHashValue(1)
						JZero = .N - .G
						.H = .N - .G - .G
						' A group left with fewer than ConstantHashValue(2) kept values sets
						' StopNow and leaves the loop, and the sub then exits before any statistic
						' is formed.
						If .H < ConstantTable2.ConstantHashValue(2) Then StopNow = ConstantTable2.ConstantHashValue(1) : Exit For
						
						' The values are copied into a new array before sorting, so YA1 and YB1
						' keep their order for the caller.
						ReDim Sorted(.N + ConstantTable2.ConstantHashValue(1) - 1)
						For J = ConstantTable2.ConstantHashValue(1) To .N
							If I = ConstantTable2.ConstantHashValue(1) Then Sorted(J) = YA1(J) Else Sorted(J) = YB1(J)
						Next 
						Call GradientSorter.SortValues(.N, Sorted)
						
						.SumT = ConstantTable2.ConstantKeyValue(5)
						' SumT adds the sorted values from G+ConstantHashValue(1) to JZero, and
						' TMean divides that by H. SumW then adds G copies of each boundary value,
						' Sorted(IZero) and Sorted(JZero), giving the Winsorized sum and mean over
						' all N.
						For J = .G + ConstantTable2.ConstantHashValue(1) To JZero
							.SumT = .SumT + Sorted(J)
						Next 
						.TMean = .SumT / .H
						.SumW = .SumT + .G * (Sorted(IZero) + Sorted(JZero))
						.WMean = .SumW / .N
						' Ss starts from the two boundary deviations about the Winsorized mean,
						' each weighted by IZero, and then adds the inner sorted values one by
						' one.
						.Ss = IZero * (Sorted(IZero) - .WMean) * (Sorted(IZero) - .WMean)
						.Ss = .Ss + IZero * (Sorted(JZero) - .WMean) * (Sorted(JZero) - .WMean)
						For J = .G + ConstantTable2.ConstantHashValue(2) To JZero - ConstantTable2.ConstantHashValue(1)
							.Ss = .Ss + (Sorted(J) - .WMean) * (Sorted(J) - .WMean)
						Next 
					End With
				Next 
				
				If StopNow <> 0 Then Exit Sub
				
				With Groups(ConstantTable2.ConstantHashValue(1))
					' DF is the two kept counts summed, less ConstantKeyValue(8). The pooled
					' Winsorized sum of squares over DF, scaled by the reciprocal kept counts, is
					' the squared standard error, and the statistics compare trimmed means rather
					' than plain means.
					DF = (.H + Groups(ConstantTable2.ConstantHashValue(2)).H) - ConstantTable2.ConstantKeyValue(8)
					TS = (.Ss + Groups(ConstantTable2.ConstantHashValue(2)).Ss) / DF
					TS = TS * (ConstantTable2.ConstantKeyValue(0) / .H + ConstantTable2.ConstantKeyValue(0) / Groups(ConstantTable2.ConstantHashValue(2)).H)
					TS = System.Math.Sqrt(System.Math.Abs(TS))
					
					If TS > ConstantTable2.ConstantKeyValue(5) Then
						TLo = .TMean - Groups(ConstantTable2.ConstantHashValue(2)).TMean - EqLo
						TUp = .TMean - Groups(ConstantTable2.ConstantHashValue(2)).TMean - EqUp
						TLo = TLo / TS
						TUp = TUp / TS
					Else
						TLo = ConstantTable2.ConstantKeyValue(9)
						TUp = ConstantTable2.ConstantKeyValue(9)
					End If
				End With
				
				Exit Sub
				
			Case 3 'Trimmed means with Welch-type degrees of freedom
				If N1 + N2 < ConstantTable2.ConstantHashValue(12) Or N1 < ConstantTable2.ConstantHashValue(1) Or N2 < ConstantTable2.ConstantHashValue(1) Then TLo = ConstantTable2.ConstantKeyValue(9) : TUp = ConstantTable2.ConstantKeyValue(9) : Exit Sub
				
				' The trimming steps match case 2; only the variance and DF steps that follow
				' differ.
				StopNow = ConstantTable2.ConstantHashValue(0)
				ReDim Groups(ConstantTable2.ConstantHashValue(12) - 1)
				
				Groups(ConstantTable2.ConstantHashValue(1)).N = N1
				Groups(ConstantTable2.ConstantHashValue(2)).N = N2
				
				For I = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(2)
					With Groups(I)
						'Winsorize sample group
						.G = CInt(Int(Alpha * .N))
						If .G < ConstantTable2.ConstantHashValue(1) Then .G = ConstantTable2.ConstantHashValue(1)
						IZero = .G + ConstantTable2.ConstantHashValue(1)
						JZero = .N - .G
						.H = .N - .G - .G
						If .H < ConstantTable2.ConstantHashValue(2) Then StopNow = ConstantTable2.ConstantHashValue(1) : Exit For
						
						ReDim Sorted(.N + ConstantTable2.ConstantHashValue(1) - 1)
						For J = ConstantTable2.ConstantHashValue(1) To .N
							If I = ConstantTable2.ConstantHashValue(1) Then Sorted(J) = YA1(J) Else Sorted(J) = YB1(J)
						Next 
						
						Call GradientSorter.SortValues(.N, Sorted)
						
						.SumT = ConstantTable2.ConstantKeyValue(5)
						For J = .G + ConstantTable2.ConstantHashValue(1) To JZero
							.SumT = .SumT + Sorted(J)
						Next 
						.TMean = .SumT / .H
						.SumW = .SumT + .G * (Sorted(IZero) + Sorted(JZero))
						.WMean = .SumW / .N
						.Ss = IZero * (Sorted(IZero) - .WMean) * (Sorted(IZero) - .WMean)
						.Ss = .Ss + IZero * (Sorted(JZero) - .WMean) * (Sorted(JZero) - .WMean)
						For J = .G + ConstantTable2.ConstantHashValue(2) To JZero - ConstantTable2.ConstantHashValue(1)
							.Ss = .Ss + (Sorted(J) - .WMean) * (Sorted(J) - .WMean)
						Next 
					End With
				Next 
				
				If StopNow <> 0 Then Exit Sub
				
				' Each group's Winsorized sum of squares is divided by its kept count less
				' ConstantKeyValue(0), then divided again by the kept count. These two error terms
				' feed both TS and the DF calculation below.
				S1 = Groups(ConstantTable2.ConstantHashValue(1)).Ss / (Groups(ConstantTable2.ConstantHashValue(1)).H - ConstantTable2.ConstantKeyValue(0))
				SumY = Groups(ConstantTable2.ConstantHashValue(2)).Ss / (Groups(ConstantTable2.ConstantHashValue(2)).H - ConstantTable2.ConstantKeyValue(0))
				S2 = S1 / Groups(ConstantTable2.ConstantHashValue(1)).H
				SumY2 = SumY / Groups(ConstantTable2.ConstantHashValue(2)).H
				TS = System.Math.Sqrt(S2 + SumY2)
				
				DF = System.Math.Pow(S2 + SumY2, ConstantTable2.ConstantKeyValue(8))
				DF = DF / (S2 * S2 / (Groups(ConstantTable2.ConstantHashValue(1)).H - ConstantTable2.ConstantKeyValue(0)) + SumY2 * SumY2 / (Groups(ConstantTable2.ConstantHashValue(2)).H - ConstantTable2.ConstantKeyValue(0)))
				
				If TS > ConstantTable2.ConstantKeyValue(5) Then
					
					TLo = Groups(ConstantTable2.ConstantHashValue(1)).TMean - Groups(ConstantTable2.ConstantHashValue(2)).TMean - EqLo
					TUp = Groups(ConstantTable2.ConstantHashValue(1)).TMean - Groups(ConstantTable2.ConstantHashValue(2)).TMean - EqUp
					
					TLo = TLo / TS
					TUp = TUp / TS
				Else
					TLo = ConstantTable2.ConstantKeyValue(9)
					TUp = ConstantTable2.ConstantKeyValue(9)
				End If
				
				Exit Sub
				
			Case 4
				' RunSimulationPass does all the work for case 4; Alpha, DF and NCount are not
				' passed to it. Any other IMeanDiff value matches no case and leaves every output
				' untouched.
				PowerTestCalculator.RunSimulationPass(N1, N2, EqLo, EqUp, YA1, YB1, TLo, TUp)
				
		End Select
		
	End Sub
	
	''' <summary>
	''' Xa receives the magnitude of the Student t quantile at DN1 for Alpha minus
	''' ConstantKeyValue(0). Taking Abs lets Xa serve as a positive threshold whichever side of zero
	''' the quantile falls on.
	''' </summary>
	Public Sub ComputeCriticalValue(ByRef DN1 As Double, ByRef Alpha As Double, ByRef Xa As Double)
		
		Xa = System.Math.Abs(ApproximationMath.StudentTQuantile(DN1, Alpha - ConstantTable2.ConstantKeyValue(0)))
		
	End Sub
	
	''' <summary>
	''' Loads trial column ITrial into S1InDat: the means, Alpha, Beta, sample size, model
	''' parameters and correlation. It pushes those values into all four parameter sets, recomputes
	''' the mean differences from the mixtures, fixes the equivalence bounds, and resets IRuns and
	''' I1 for the caller.
	''' </summary>
	Public Sub LoadTrialInputs(ByRef IRuns As Integer, ByRef I1 As Integer, ByRef ITrial As Integer, ByRef S1InDat As SimulationMath.PASSM1SimType, ByRef InDat As Double(,), ByRef BDat As SimulationMath.SimDataType(), ByRef Psim As PowerTypes.PassTSimType)
		
		IRuns = ConstantTable2.ConstantHashValue(0)
		I1 = ConstantTable2.ConstantHashValue(0)
		
		With S1InDat
			' InDat is indexed by row and then by trial column. Rows ConstantHashValue(1), (2),
			' (7), (15) and (8) supply the two means, Alpha, Beta and Size1, and Size1 is raised
			' to at least ConstantKeyValue(0).
			.Mean1 = InDat(ConstantTable2.ConstantHashValue(1), ITrial)
			.Mean2 = InDat(ConstantTable2.ConstantHashValue(2), ITrial)
			.D0 = .Mean2 - .Mean1
			.Alpha = InDat(ConstantTable2.ConstantHashValue(7), ITrial)
			.Beta = InDat(ConstantTable2.ConstantHashValue(15), ITrial)
			.Size1 = InDat(ConstantTable2.ConstantHashValue(8), ITrial)
			If .Size1 < ConstantTable2.ConstantKeyValue(0) Then .Size1 = ConstantTable2.ConstantKeyValue(0)
		End With
		
		' X is sized from the second simulation set's LenParms, and the ReDim starts every slot at
		' zero. A slot is filled from InDat only when any of the four sets (both Psim.Sim entries
		' and both BDat entries) flags that parameter in P. Slot ConstantHashValue(7) reads row
		' ConstantHashValue(6), and slot ConstantHashValue(15) reads row ConstantHashValue(24).
		ReDim S1InDat.X(Psim.Sim(ConstantTable2.ConstantHashValue(1)).Parameters.LenParms + ConstantTable2.ConstantHashValue(1) - 1)
		
		If Psim.Sim(ConstantTable2.ConstantHashValue(0)).Parameters.P(ConstantTable2.ConstantHashValue(1)) Or Psim.Sim(ConstantTable2.ConstantHashValue(1)).Parameters.P(ConstantTable2.ConstantHashValue(1)) Or BDat(ConstantTable2.ConstantHashValue(0)).Parameters.P(ConstantTable2.ConstantHashValue(1)) Or BDat(ConstantTable2.ConstantHashValue(1)).Parameters.P(ConstantTable2.ConstantHashValue(1)) Then S1InDat.X(ConstantTable2.ConstantHashValue(1)) = InDat(ConstantTable2.ConstantHashValue(1), ITrial)
		If Psim.Sim(ConstantTable2.ConstantHashValue(0)).Parameters.P(ConstantTable2.ConstantHashValue(2)) Or Psim.Sim(ConstantTable2.ConstantHashValue(1)).Parameters.P(ConstantTable2.ConstantHashValue(2)) Or BDat(ConstantTable2.ConstantHashValue(0)).Parameters.P(ConstantTable2.ConstantHashValue(2)) Or BDat(ConstantTable2.ConstantHashValue(1)).Parameters.P(ConstantTable2.ConstantHashValue(2)) Then S1InDat.X(ConstantTable2.ConstantHashValue(2)) = InDat(ConstantTable2.ConstantHashValue(2), ITrial)
		If Psim.Sim(ConstantTable2.ConstantHashValue(0)).Parameters.P(ConstantTable2.ConstantHashValue(12)) Or Psim.Sim(ConstantTable2.ConstantHashValue(1)).Parameters.P(ConstantTable2.ConstantHashValue(12)) Or BDat(ConstantTable2.ConstantHashValue(0)).Parameters.P(ConstantTable2.ConstantHashValue(12)) Or BDat(ConstantTable2.ConstantHashValue(1)).Parameters.P(ConstantTable2.ConstantHashValue(12)) Then S1InDat.X(ConstantTable2.ConstantHashValue(12)) = InDat(ConstantTable2.ConstantHashValue(12), ITrial)
		If Psim.Sim(ConstantTable2.ConstantHashValue(0)).Parameters.P(ConstantTable2.ConstantHashValue(7)) Or Psim.Sim(ConstantTable2.ConstantHashValue(1)).Parameters.P(ConstantTable2.ConstantHashValue(7)) Or BDat(ConstantTable2.ConstantHashValue(0)).Parameters.P(ConstantTable2.ConstantHashValue(7)) Or BDat(ConstantTable2.ConstantHashValue(1)).Parameters.P(ConstantTable2.ConstantHashValue(7)) Then S1InDat.X(ConstantTable2.ConstantHashValue(7)) = InDat(ConstantTable2.ConstantHashValue(6), ITrial)
		If Psim.Sim(ConstantTable2.ConstantHashValue(0)).Parameters.P(ConstantTable2.ConstantHashValue(15)) Or Psim.Sim(ConstantTable2.ConstantHashValue(1)).Parameters.P(ConstantTable2.ConstantHashValue(15)) Or BDat(ConstantTable2.ConstantHashValue(0)).Parameters.P(ConstantTable2.ConstantHashValue(15)) Or BDat(ConstantTable2.ConstantHashValue(1)).Parameters.P(ConstantTable2.ConstantHashValue(15)) Then S1InDat.X(ConstantTable2.ConstantHashValue(15)) = InDat(ConstantTable2.ConstantHashValue(24), ITrial)
		
		With S1InDat
			
			.Corr = InDat(ConstantTable2.ConstantHashValue(25), ITrial)
			
			' Power is ConstantKeyValue(0) minus Beta. XaValue is filled here and later becomes
			' the threshold that both t statistics are checked against in
			' RunEquivalenceSimulation.
			.Power = ConstantTable2.ConstantKeyValue(0) - .Beta
			ComputeCriticalValue(.Alpha, .Size1, .XaValue)
			.Old1 = ConstantTable2.ConstantKeyValue(9)
			.Old2 = ConstantTable2.ConstantKeyValue(9)
			
			'-----JUST TO COMPUTE MEANS-----
			SimulationStats.PushParamsToComps(S1InDat, BDat(ConstantTable2.ConstantHashValue(0)))
			SimulationStats.PushParamsToComps(S1InDat, BDat(ConstantTable2.ConstantHashValue(1)))
			SimulationStats.PushParamsToComps(S1InDat, Psim.Sim(ConstantTable2.ConstantHashValue(0)))
			SimulationStats.PushParamsToComps(S1InDat, Psim.Sim(ConstantTable2.ConstantHashValue(1)))
			
			' The mixture means are taken only after the four PushParamsToComps calls have handed
			' S1InDat to each set. Mean2 and Mean1 become the A-minus-B differences for the second
			' and first sets.
			.MeanA1 = DistributionSampling.ComputeMixtureMean(Psim.Sim(ConstantTable2.ConstantHashValue(1)))
			.MeanB1 = DistributionSampling.ComputeMixtureMean(BDat(ConstantTable2.ConstantHashValue(1)))
			.MeanA0 = DistributionSampling.ComputeMixtureMean(Psim.Sim(ConstantTable2.ConstantHashValue(0)))
			.MeanB0 = DistributionSampling.ComputeMixtureMean(BDat(ConstantTable2.ConstantHashValue(0)))
			
			.Mean2 = .MeanA1 - .MeanB1
			.Mean1 = .MeanA0 - .MeanB0
			
			' Mean1 fixes one end of the equivalence interval, and the held bound supplies the
			' other end with its sign forced. A Mean1 of at least ConstantKeyValue(5) becomes the
			' upper bound, with the lower bound set to minus the magnitude of the held value. When
			' the held value equals ConstantKeyValue(9), minus the magnitude of Mean1 is used
			' instead. A smaller Mean1 becomes the lower bound and is mirrored the same way.
			.EqLower = .EqLowerHold
			
			If .Mean1 >= ConstantTable2.ConstantKeyValue(5) Then
				.EqUpper = .Mean1
				If .EqLower <> ConstantTable2.ConstantKeyValue(9) Then .EqLower = -System.Math.Abs(.EqLower) Else .EqLower = -System.Math.Abs(.EqUpper)
			Else
				.EqUpper = .EqLower
				.EqLower = .Mean1
				If .EqUpper = ConstantTable2.ConstantKeyValue(9) Then .EqUpper = System.Math.Abs(.EqLower) Else .EqUpper = System.Math.Abs(.EqUpper)
			End If
			
			' The derived means overwrite the inputs, so after this call rows ConstantHashValue(1)
			' and (2) of column ITrial hold mixture-mean differences, and any later read sees
			' those.
			InDat(ConstantTable2.ConstantHashValue(1), ITrial) = .Mean1
			InDat(ConstantTable2.ConstantHashValue(2), ITrial) = .Mean2
			
		End With
		
	End Sub
	
	''' <summary>
	''' Runs SampleCount trials of size NSize. Cntr counts joint rejections on DiffA, which is built
	''' from the second simulation and data sets, and Accum counts them on DiffB, built from the
	''' first sets. Dividing both counts by NCnt gives PowerTrial and AlphaTrial for each test.
	''' </summary>
	Public Sub RunEquivalenceSimulation(ByRef Y1 As Double(), ByRef Y2 As Double(), ByRef Y1T As Double(), ByRef Y2T As Double(), ByRef S1 As SimulationMath.PASSM1SimType, ByRef Psim As PowerTypes.PassTSimType, ByRef BDat As SimulationMath.SimDataType(), ByRef Panel4 As PASS_2025.PanelFrm)
		
		Dim PValue, Tup, Tlow As Double
		Dim I As Integer
		Dim DiffA() As Double, DiffB() As Double
		Dim NSize, TrialCnt As Integer
		Dim Accum() As Integer
		Dim Wilcox As PowerTypes.WilcoxonType
		Dim NSimOut, I1 As Integer
		' Cntr and Accum hold one rejection count per test, starting at zero. A test whose
		' TestActive flag is off keeps a zero count and so reports a zero rate.
		Dim Cntr(Psim.NumTests - ConstantTable2.ConstantHashValue(1)) As Integer
		
		ReDim Accum(Psim.NumTests - ConstantTable2.ConstantHashValue(1))
		ReDim S1.Hold.AlphaTrial(Psim.NumTests - ConstantTable2.ConstantHashValue(1))
		ReDim S1.Hold.BetaTrial(Psim.NumTests - ConstantTable2.ConstantHashValue(1))
		ReDim S1.Hold.PowerTrial(Psim.NumTests - ConstantTable2.ConstantHashValue(1))
		
		' CInt rounds Size1 to the nearest integer, with halves going to the even neighbour; for
		' example, 12.5 gives 12.
		NSize = CInt(S1.Size1)
		' NCnt is reset here so the rates below divide only by this call's trials.
		Psim.Sim(ConstantTable2.ConstantHashValue(1)).NCnt = ConstantTable2.ConstantHashValue(0)
		NSimOut = Psim.Sim(ConstantTable2.ConstantHashValue(1)).SampleCount
		
		'-----LOOP THROUGH NUMBER OF TRIALS-----
		For TrialCnt = ConstantTable2.ConstantHashValue(1) To NSimOut
			
			' Every ConstantHashValue(32) trials, a progress line shows the trial number, the
			' total trial count and the sample size.
			If TrialCnt Mod ConstantTable2.ConstantHashValue(32) = 0 Then
				RichTextFormatter.InsertTaggedText(Panel4.RichTextBox_Notes, StringTable.GetString(2880455) & CStr(TrialCnt) & StringTable.GetString(2873057) & CStr(Psim.Sim(ConstantTable2.ConstantHashValue(1)).SampleCount) & StringTable.GetString(2899485) & CStr(NSize))
				WindowHelpers.HighlightSelectionRed()
			End If
			
			' Each trial rebuilds both difference samples with NSize values, and NCnt grows by
			' ConstantHashValue(1).
			DistributionSampling.BuildDifferences(NSize, Psim.Sim(ConstantTable2.ConstantHashValue(1)), BDat(ConstantTable2.ConstantHashValue(1)), Y1, Y1T, DiffA)
			DistributionSampling.BuildDifferences(NSize, Psim.Sim(ConstantTable2.ConstantHashValue(0)), BDat(ConstantTable2.ConstantHashValue(0)), Y2, Y2T, DiffB)
			Psim.Sim(ConstantTable2.ConstantHashValue(1)).NCnt = Psim.Sim(ConstantTable2.ConstantHashValue(1)).NCnt + ConstantTable2.ConstantHashValue(1)
			
			'-----LOOP THROUGH THE INFERENCE TESTS WITHIN EACH SIMULATION-----
			I1 = Psim.NumTests - ConstantTable2.ConstantHashValue(1)
			' Each active test is run as two one-sided tests, one against EqLower and one against
			' EqUpper. The second test runs only when the first rejects, so a count rises only
			' when both reject.
			For I = ConstantTable2.ConstantHashValue(0) To I1
				If Psim.TestActive(I) Then
					Select Case I
						
						Case 0
							SimulationMath.ComputeVarianceStats(ConstantTable2.ConstantHashValue(0), NSize, S1.EqLower, S1.EqUpper, DiffA, Tlow, Tup)
							' Test 0 needs Tlow above |XaValue| and Tup below its negative at the
							' same time.
							If Tlow > System.Math.Abs(S1.XaValue) And -Tup > System.Math.Abs(S1.XaValue) Then Cntr(I) = Cntr(I) + ConstantTable2.ConstantHashValue(1)
							SimulationMath.ComputeVarianceStats(ConstantTable2.ConstantHashValue(0), NSize, S1.EqLower, S1.EqUpper, DiffB, Tlow, Tup)
							If Tlow > System.Math.Abs(S1.XaValue) And -Tup > System.Math.Abs(S1.XaValue) Then Accum(I) = Accum(I) + ConstantTable2.ConstantHashValue(1)
							
						Case 1
							' Wilcox is reset and given fresh HypoProb and AltHypo values before
							' every call, so each rank test starts from the same settings. The
							' lower-bound test uses AltHypo ConstantHashValue(1) and is judged on
							' ZccProb.Upper; the upper-bound test uses ConstantHashValue(2) and is
							' judged on ZccProb.Lower.
							ProbabilityFunctions2.ResetWilcoxonState(Wilcox)
							Wilcox.HypoProb = ConstantTable2.ConstantKeyValue(11)
							Wilcox.AltHypo = ConstantTable2.ConstantHashValue(1)
							ProbabilityFunctions2.OneSampleRankTest(ConstantTable2.ConstantHashValue(0), NSize, DiffA, S1.EqLower, Wilcox)
							If S1.Alpha > Wilcox.ZccProb.Upper Then
								ProbabilityFunctions2.ResetWilcoxonState(Wilcox)
								Wilcox.HypoProb = ConstantTable2.ConstantKeyValue(11)
								Wilcox.AltHypo = ConstantTable2.ConstantHashValue(2)
								ProbabilityFunctions2.OneSampleRankTest(ConstantTable2.ConstantHashValue(0), NSize, DiffA, S1.EqUpper, Wilcox)
								If S1.Alpha > Wilcox.ZccProb.Lower Then Cntr(I) = Cntr(I) + ConstantTable2.ConstantHashValue(1)
							End If
							ProbabilityFunctions2.ResetWilcoxonState(Wilcox)
							Wilcox.HypoProb = ConstantTable2.ConstantKeyValue(11)
							Wilcox.AltHypo = ConstantTable2.ConstantHashValue(1)
							ProbabilityFunctions2.OneSampleRankTest(ConstantTable2.ConstantHashValue(0), NSize, DiffB, S1.EqLower, Wilcox)
							If S1.Alpha > Wilcox.ZccProb.Upper Then
								ProbabilityFunctions2.ResetWilcoxonState(Wilcox)
								Wilcox.HypoProb = ConstantTable2.ConstantKeyValue(11)
								Wilcox.AltHypo = ConstantTable2.ConstantHashValue(2)
								ProbabilityFunctions2.OneSampleRankTest(ConstantTable2.ConstantHashValue(0), NSize, DiffB, S1.EqUpper, Wilcox)
								If S1.Alpha > Wilcox.ZccProb.Lower Then Accum(I) = Accum(I) + ConstantTable2.ConstantHashValue(1)
							End If
							
						Case 2
							' Test 2 passes ConstantHashValue(1) instead of ConstantHashValue(0)
							' as the first argument to OneSampleRankTest. It is judged on
							' BinomProb, using Lower for the first test and Upper for the second.
							ProbabilityFunctions2.ResetWilcoxonState(Wilcox)
							Wilcox.HypoProb = ConstantTable2.ConstantKeyValue(11)
							Wilcox.AltHypo = ConstantTable2.ConstantHashValue(1)
							ProbabilityFunctions2.OneSampleRankTest(ConstantTable2.ConstantHashValue(1), NSize, DiffA, S1.EqLower, Wilcox)
							If S1.Alpha > Wilcox.BinomProb.Lower Then
								ProbabilityFunctions2.ResetWilcoxonState(Wilcox)
								Wilcox.HypoProb = ConstantTable2.ConstantKeyValue(11)
								Wilcox.AltHypo = ConstantTable2.ConstantHashValue(2)
								ProbabilityFunctions2.OneSampleRankTest(ConstantTable2.ConstantHashValue(1), NSize, DiffA, S1.EqUpper, Wilcox)
								If S1.Alpha > Wilcox.BinomProb.Upper Then Cntr(I) = Cntr(I) + ConstantTable2.ConstantHashValue(1)
							End If
							ProbabilityFunctions2.ResetWilcoxonState(Wilcox)
							Wilcox.HypoProb = ConstantTable2.ConstantKeyValue(11)
							Wilcox.AltHypo = ConstantTable2.ConstantHashValue(1)
							ProbabilityFunctions2.OneSampleRankTest(ConstantTable2.ConstantHashValue(1), NSize, DiffB, S1.EqLower, Wilcox)
							If S1.Alpha > Wilcox.BinomProb.Lower Then
								ProbabilityFunctions2.ResetWilcoxonState(Wilcox)
								Wilcox.HypoProb = ConstantTable2.ConstantKeyValue(11)
								Wilcox.AltHypo = ConstantTable2.ConstantHashValue(2)
								ProbabilityFunctions2.OneSampleRankTest(ConstantTable2.ConstantHashValue(1), NSize, DiffB, S1.EqUpper, Wilcox)
								If S1.Alpha > Wilcox.BinomProb.Upper Then Accum(I) = Accum(I) + ConstantTable2.ConstantHashValue(1)
							End If
							
						Case 3
							' Psim.AltHypo is shared state, set before each ComputeAverageRatio
							' call and left at whatever value the last call used. The resample
							' count comes from the second simulation set for both DiffA and DiffB.
							Psim.AltHypo = ConstantTable2.ConstantHashValue(2)
							SimulationMath.ComputeAverageRatio(NSize, Psim.Sim(ConstantTable2.ConstantHashValue(1)).BootstrapCount, Psim.AltHypo, S1.EqLower, DiffA, PValue)
							If S1.Alpha > PValue Then
								Psim.AltHypo = ConstantTable2.ConstantHashValue(1)
								SimulationMath.ComputeAverageRatio(NSize, Psim.Sim(ConstantTable2.ConstantHashValue(1)).BootstrapCount, Psim.AltHypo, S1.EqUpper, DiffA, PValue)
								If S1.Alpha > PValue Then Cntr(I) = Cntr(I) + ConstantTable2.ConstantHashValue(1)
							End If
							Psim.AltHypo = ConstantTable2.ConstantHashValue(2)
							SimulationMath.ComputeAverageRatio(NSize, Psim.Sim(ConstantTable2.ConstantHashValue(1)).BootstrapCount, Psim.AltHypo, S1.EqLower, DiffB, PValue)
							If S1.Alpha > PValue Then
								Psim.AltHypo = ConstantTable2.ConstantHashValue(1)
								SimulationMath.ComputeAverageRatio(NSize, Psim.Sim(ConstantTable2.ConstantHashValue(1)).BootstrapCount, Psim.AltHypo, S1.EqUpper, DiffB, PValue)
								If S1.Alpha > PValue Then Accum(I) = Accum(I) + ConstantTable2.ConstantHashValue(1)
							End If
							
					End Select
				End If
			Next 
			
		Next 
		
		' NCnt starts at ConstantHashValue(0) and grows once per trial, so this branch runs only
		' when trials ran. Each rate is a count over NCnt, and BetaTrial is ConstantKeyValue(0)
		' minus PowerTrial; for example, 80 joint rejections in 100 trials give a PowerTrial of
		' 0.8.
		If Psim.Sim(ConstantTable2.ConstantHashValue(1)).NCnt > ConstantTable2.ConstantHashValue(0) Then
			I1 = Psim.NumTests - ConstantTable2.ConstantHashValue(1)
			For I = ConstantTable2.ConstantHashValue(0) To I1
				S1.Hold.PowerTrial(I) = Cntr(I) / Psim.Sim(ConstantTable2.ConstantHashValue(1)).NCnt
				S1.Hold.BetaTrial(I) = ConstantTable2.ConstantKeyValue(0) - S1.Hold.PowerTrial(I)
				S1.Hold.AlphaTrial(I) = Accum(I) / Psim.Sim(ConstantTable2.ConstantHashValue(1)).NCnt
			Next 
			Exit Sub
		End If
		
		' When no trial ran, all three rates of every test are set to ConstantKeyValue(9).
		I1 = Psim.NumTests - ConstantTable2.ConstantHashValue(1)
		For I = ConstantTable2.ConstantHashValue(0) To I1
			S1.Hold.BetaTrial(I) = ConstantTable2.ConstantKeyValue(9)
			S1.Hold.PowerTrial(I) = ConstantTable2.ConstantKeyValue(9)
			S1.Hold.AlphaTrial(I) = ConstantTable2.ConstantKeyValue(9)
		Next 
		
	End Sub
	
	''' <summary>
	''' Each pass steps N1 from dlow to GlobalState.SampleSizeCeiling by XlowO. When UseR is set, N2
	''' follows from GroupSizeRatio, floored at ConstantKeyValue(0). Every size is logged and
	''' evaluated with ComputePowerPoint, and each pass restarts from the last accepted size with
	''' the next step in the chain.
	''' </summary>
	Public Sub SearchMaximumPower(ByRef Pow1 As PowerModels.PowerState, ByRef Panel4 As PASS_2025.PanelFrm)
		
		Dim dup As Double
		Dim Cntr, Cnt As Integer
		Dim dlow, Inc, XlowO As Double
		
		'-----SET THE STARTING POINT AND STEP-----
		dlow = ConstantTable2.ConstantKeyValue(0)
		XlowO = ConstantTable2.ConstantKeyValue(19)
		
		Cntr = ConstantTable2.ConstantHashValue(0)
		Do
			For Inc = dlow To GlobalState.SampleSizeCeiling Step XlowO
				
				Pow1.N1 = Inc
				
				Cntr = Cntr + ConstantTable2.ConstantHashValue(1)
				RichTextFormatter.InsertTaggedText(Panel4.RichTextBox_Notes, CStr(Cntr) & StringTable.GetString(2898748) & CStr(CSng(Inc)))
				WindowHelpers.HighlightSelectionRed()
				
				' Int rounds toward negative infinity, so Abs(Int(-x)) is the ceiling of x for x
				' of zero or more. For example, x = 12.3 gives Int(-12.3) = -13, so N2 = 13.
				If Pow1.UseR <> 0 Then Pow1.N2 = System.Math.Abs(Int(-Pow1.N1 * Pow1.GroupSizeRatio))
				If Pow1.N2 < ConstantTable2.ConstantKeyValue(0) Then Pow1.N2 = ConstantTable2.ConstantKeyValue(0)
				
				'-----CALCULATE THE PROBABILITY-----
				Cnt = ConstantTable2.ConstantHashValue(0)
				ComputePowerPoint(Cnt, Pow1)
				
				' A Beta at or above ConstantKeyValue(5) but under BetaFloor is clamped to
				' BetaFloor and ends the pass. One at or above the floor records Inc in dup as the
				' last accepted size. A Beta below ConstantKeyValue(5) neither records a size nor
				' stops the pass.
				If Pow1.Beta >= ConstantTable2.ConstantKeyValue(5) Then
					If Pow1.Beta < Pow1.BetaFloor Then
						Pow1.Beta = Pow1.BetaFloor
						Exit For
					End If
					dup = Inc
				End If
			Next 
			
			' dup carries over between passes and starts at zero, so dlow can only move upward.
			If dup > dlow Then dlow = dup
			
			'-----EVALUATE NEW STEP SIZE-----
			Select Case XlowO
				' Cases are checked in order, so the steps form a chain: an unmatched step becomes
				' ConstantKeyValue(10), then ConstantKeyValue(20), then ConstantKeyValue(0), then
				' ConstantKeyValue(5). The Do loop ends once the step is no longer above
				' ConstantKeyValue(5).
				Case ConstantTable2.ConstantKeyValue(0)
					XlowO = ConstantTable2.ConstantKeyValue(5)
				Case ConstantTable2.ConstantKeyValue(20)
					XlowO = ConstantTable2.ConstantKeyValue(0)
				Case ConstantTable2.ConstantKeyValue(10)
					XlowO = ConstantTable2.ConstantKeyValue(20)
				Case Else
					XlowO = ConstantTable2.ConstantKeyValue(10)
			End Select
		Loop While XlowO > ConstantTable2.ConstantKeyValue(5)
		
	End Sub
	
	''' <summary>
	''' Runs the same stepped search as SearchMaximumPower. The differences are that N2 is set
	''' before the progress line is written and that a different note string is shown.
	''' </summary>
	Public Sub SearchMinimumPower(ByRef Pow1 As PowerModels.PowerState, ByRef Panel4 As PASS_2025.PanelFrm)
		
		Dim dup As Double
		Dim Cnt As Integer
		Dim Cntr As Integer
		Dim dlow, Inc, XlowO As Double
		
		'-----SET THE STARTING POINT AND STEP-----
		dlow = ConstantTable2.ConstantKeyValue(0)
		XlowO = ConstantTable2.ConstantKeyValue(19)
		
		Cntr = ConstantTable2.ConstantHashValue(0)
		
		Do
			For Inc = dlow To GlobalState.SampleSizeCeiling Step XlowO
				
				Pow1.N1 = Inc
				
				If Pow1.UseR <> 0 Then Pow1.N2 = System.Math.Abs(Int(-Pow1.N1 * Pow1.GroupSizeRatio))
				If Pow1.N2 < ConstantTable2.ConstantKeyValue(0) Then Pow1.N2 = ConstantTable2.ConstantKeyValue(0)
				
				Cntr = Cntr + ConstantTable2.ConstantHashValue(1)
				RichTextFormatter.InsertTaggedText(Panel4.RichTextBox_Notes, CStr(Cntr) & StringTable.GetString(2898829) & CStr(CSng(Inc)))
				WindowHelpers.HighlightSelectionRed()
				
				'-----CALCULATE THE PROBABILITY-----
				Cnt = ConstantTable2.ConstantHashValue(0)
				ComputePowerPoint(Cnt, Pow1)
				
				' Sizes are accepted, clamped and recorded in dup by the same rule as in
				' SearchMaximumPower.
				If Pow1.Beta >= ConstantTable2.ConstantKeyValue(5) Then
					If Pow1.Beta < Pow1.BetaFloor Then
						Pow1.Beta = Pow1.BetaFloor
						Exit For
					End If
					dup = Inc
				End If
			Next 
			
			If dup > dlow Then dlow = dup
			
			'-----EVALUATE NEW STEP SIZE-----
			Select Case XlowO
				Case ConstantTable2.ConstantKeyValue(0)
					XlowO = ConstantTable2.ConstantKeyValue(5)
				Case ConstantTable2.ConstantKeyValue(20)
					XlowO = ConstantTable2.ConstantKeyValue(0)
				Case ConstantTable2.ConstantKeyValue(10)
					XlowO = ConstantTable2.ConstantKeyValue(20)
				Case Else
					XlowO = ConstantTable2.ConstantKeyValue(10)
			End Select
		Loop While XlowO > ConstantTable2.ConstantKeyValue(5)
		
	End Sub
	
	''' <summary>
	''' Computes noncentral F power for the current N1 and N2. DFNum comes from NumLevels, and
	''' Effect is T2 times K squared, scaled by the sample size. Cnt is not read. Beta and Power are
	''' left in Pow1 for the search loops.
	''' </summary>
	Public Sub ComputePowerPoint(ByRef Cnt As Integer, ByRef Pow1 As PowerModels.PowerState)
		
		Pow1.DFNum = Pow1.NumLevels
		Pow1.Effect = Pow1.T2 * Pow1.K * Pow1.K
		
		' When NumGroups selects one group, the second degrees of freedom and the noncentrality use N1
		' alone. Otherwise they use both sizes, with noncentrality scaled by N1*N2/(N1+N2);
		' for example, 10 and 15 give 150/25 = 6.
		If Pow1.NumGroups = ConstantTable2.ConstantHashValue(1) Then
			Pow1.DFDen = Pow1.N1 - Pow1.DFNum
			Pow1.Effect = Pow1.Effect * Pow1.N1
		Else
			Pow1.DFDen = Pow1.N1 + Pow1.N2 - Pow1.DFNum - ConstantTable2.ConstantKeyValue(0)
			Pow1.Effect = Pow1.Effect * (Pow1.N1 * Pow1.N2) / (Pow1.N1 + Pow1.N2)
		End If
		
		' Degrees of freedom below ConstantKeyValue(0) skip the F calls: Beta is set to
		' ConstantKeyValue(0) and Power to ConstantKeyValue(5), and the search loops then act on
		' that Beta.
		If Pow1.DFNum < ConstantTable2.ConstantKeyValue(0) Or Pow1.DFDen < ConstantTable2.ConstantKeyValue(0) Then
			Pow1.Beta = ConstantTable2.ConstantKeyValue(0)
			Pow1.Power = ConstantTable2.ConstantKeyValue(5)
			Exit Sub
		End If
		
		' F is the critical value at one minus Alpha. The value at that point is taken as beta,
		' and Power is its complement.
		Pow1.F = CDbl(ApproximationMath.NoncentralFQuantile(ConstantTable2.ConstantKeyValue(0) - Pow1.Alpha, Pow1.DFNum, Pow1.DFDen, ConstantTable2.ConstantKeyValue(5)))
		Pow1.Beta = ApproximationMath.NoncentralFCdf(Pow1.F, Pow1.DFNum, Pow1.DFDen, Pow1.Effect)
		Pow1.Power = ConstantTable2.ConstantKeyValue(0) - Pow1.Beta
		
	End Sub

End Module
