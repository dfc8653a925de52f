' Builds the per-stage spending and boundary tables for a group-sequential design, for the main
' design array Des and its companion DesSE, once per entry from index 0 to Des(0).NumStagesData.
' ComputeSpendingTables first turns the spending function into cumulative spent values for each
' stage, honouring skipped stages. It then derives percentage and incremental columns from them,
' and it copies the drift list from entry 0 into every later entry. Finally it gets boundaries
' either from SolveIterations (boundary by spending function) or from entered Z values, and from
' those boundaries it fills AlphaNom and PowerSpend. SumSpending is a separate per-stage helper
' that adds an upper and a lower spending table into a total.
Option Strict Off
Option Explicit On

Partial Module BoundaryCalculator
	''' <summary>
	''' Cumulative and incremental totals are always written. If either side's cumulative percent is
	''' negative, both total percent fields get table constant 9 and the sub exits. Otherwise the
	''' two percents are summed and divided by table constant 8.
	''' </summary>
	Public Sub SumSpending(ByVal i As Integer, ByRef Hi As SpendingFnType, ByRef Lo As SpendingFnType, ByRef Tot As SpendingFnType)
		
		Tot.TotSpentCum(i) = Hi.HiSpentCum(i) + Lo.LoSpentCum(i)
		Tot.TotSpentInc(i) = Hi.HiSpentInc(i) + Lo.LoSpentInc(i)
		
		If (Not (Hi.HiSpentPctCum(i) >= 0 And Lo.LoSpentPctCum(i) >= 0)) Then
			Tot.TotSpentPctCum(i) = ConstantTable2.ConstantKeyValue(9)
			Tot.TotSpentPctInc(i) = ConstantTable2.ConstantKeyValue(9)
			Exit Sub
		End If
		
		Tot.TotSpentPctInc(i) = (Hi.HiSpentPctInc(i) + Lo.LoSpentPctInc(i)) / ConstantTable2.ConstantKeyValue(8)
		Tot.TotSpentPctCum(i) = (Hi.HiSpentPctCum(i) + Lo.LoSpentPctCum(i)) / ConstantTable2.ConstantKeyValue(8)
		
	End Sub
	''' <summary>
	''' Writes into Des and DesSE in place. iKL1(iMacro) gives each entry the count of leading
	''' stages whose lower-side spending is held back. wPower = 1 selects the BE/BFE entered Z
	''' values; any other value selects BH/BFH and flips the sign of the MaxX placeholders.
	''' </summary>
	Public Sub ComputeSpendingTables(ByRef wPower As Integer, ByRef Des() As LookType, ByRef DesSE() As LookType, ByRef iKL1() As Integer, ByRef Frm As PASS_2025.PanelFrm)
		'******************************************************************************
		'  Assign the spending function boundary conditions.
		'********************************************************************
		Dim AlphaNomNum, AlphaNomDenom As Double
		Dim iGrp, LenDesInfProp As Integer
		Dim T1, MaxX As Double
		Dim i, k As Integer
		Dim lookb As Double
		Dim ii, iMacro As Integer
		Dim c(), tCum(), SaveSpent() As Double
		Dim iKC, iOpt, iSkip As Integer
		
		' Stage count and entry count come from entry 0 and are used for every entry, so all
		' entries are assumed to share entry 0's stage layout.
		LenDesInfProp = Des(0).NumStages
		iGrp = Des(0).NumStagesData
		' MaxX stands in as the boundary at skipped stages and at held-back stages.
		MaxX = ConstantTable2.ConstantKeyValue(20)
		
		For iMacro = 0 To iGrp
			iKC = iKL1(iMacro)
			' A cloned copy of this entry's InfoPropsAct, passed stage by stage to
			' ComputeSpentFraction and whole to SolveIterations.
			SaveSpent = CType(Des(iMacro).InfoPropsAct.Clone(), Double())
			ReDim c(Des(0).NumStages)
			
			'**  Fill out the boundary values from the spending fn parameters **
			
			If (Des(iMacro).BE.BoundarySpec = 0) Then
				'**  Only do this for boundary by spending fn. (i.e. BoundarySpec=0)  **
				
				For ii = 1 To Des(0).NumStages
					'^ if skipping, set cum spending to previous value!
					If (Des(iMacro).BE.NumSkipped > 0) Then
						' k becomes 1 when stage ii is in the skipped list. A skipped stage
						' repeats the previous cumulative value, so it spends nothing new; a
						' skipped first stage gets 0.
						k = 0
						For i = 1 To Des(iMacro).BE.NumSkipped
							If (ii = Des(iMacro).BE.Skipped(i)) Then
								k = 1
								Exit For
							End If
						Next i
						If (k = 1) Then
							If (ii > 1) Then
								Des(iMacro).BE.LoSpentCum(ii) = Des(iMacro).BE.LoSpentCum(ii - 1)
							Else
								Des(iMacro).BE.LoSpentCum(ii) = 0
							End If
						Else
							Des(iMacro).BE.LoSpentCum(ii) = ComputeSpentFraction(Des(iMacro).BE.FuncID, Des(0).Sides, Des(iMacro).TestAlpha, SaveSpent(ii), Des(iMacro).BE.FuncParm, Des(iMacro).BE.FuncCustom(ii))
						End If
					Else
						Des(iMacro).BE.LoSpentCum(ii) = ComputeSpentFraction(Des(iMacro).BE.FuncID, Des(0).Sides, Des(iMacro).TestAlpha, SaveSpent(ii), Des(iMacro).BE.FuncParm, Des(iMacro).BE.FuncCustom(ii))
					End If
					
					' The same skip handling is applied on its own to DesSE, which has its own
					' skipped list, function and parameters but shares SaveSpent.
					If (DesSE(iMacro).BE.NumSkipped > 0) Then
						k = 0
						For i = 1 To DesSE(iMacro).BE.NumSkipped
							If (ii = DesSE(iMacro).BE.Skipped(i)) Then
								k = 1
								Exit For
							End If
						Next i
						If (k = 1) Then
							If (ii > 1) Then
								DesSE(iMacro).BE.LoSpentCum(ii) = DesSE(iMacro).BE.LoSpentCum(ii - 1)
							Else
								DesSE(iMacro).BE.LoSpentCum(ii) = 0
							End If
						Else
							DesSE(iMacro).BE.LoSpentCum(ii) = ComputeSpentFraction(DesSE(iMacro).BE.FuncID, DesSE(0).Sides, DesSE(iMacro).TestAlpha, SaveSpent(ii), DesSE(iMacro).BE.FuncParm, DesSE(iMacro).BE.FuncCustom(ii))
						End If
					Else
						DesSE(iMacro).BE.LoSpentCum(ii) = ComputeSpentFraction(DesSE(iMacro).BE.FuncID, DesSE(0).Sides, DesSE(iMacro).TestAlpha, SaveSpent(ii), DesSE(iMacro).BE.FuncParm, DesSE(iMacro).BE.FuncCustom(ii))
					End If
				Next ii
				
				'**  Reset spending, because some of it can occur at interim analyses. **
				If (iKC > 0) Then
					' tCum keeps the original cumulative values so that the rescaling below can
					' still read them after entries have been overwritten.
					ReDim tCum(Des(0).NumStages)
					For ii = 1 To Des(0).NumStages
						tCum(ii) = DesSE(iMacro).BE.LoSpentCum(ii)
					Next ii
					For ii = 1 To Des(0).NumStages
						If (ii <= iKC) Then
							DesSE(iMacro).BE.LoSpentCum(ii) = 0
						End If
						If (ii > iKC And ii < Des(0).NumStages) Then
							' Stages up to iKC spend nothing, and the spending held back is spread
							' over later stages in proportion to their original increments; the
							' final stage is not changed. Example: with 4 stages, iKC = 1 and
							' original values 0.01, 0.02, 0.03, 0.05, the new values are 0,
							' 0.0125, 0.025, 0.05.
							DesSE(iMacro).BE.LoSpentCum(ii) = DesSE(iMacro).BE.LoSpentCum(ii - 1) + (DesSE(iMacro).BE.LoSpentCum(ii) - tCum(ii - 1)) * (DesSE(iMacro).BE.LoSpentCum(Des(0).NumStages) - DesSE(iMacro).BE.LoSpentCum(ii - 1)) / (DesSE(iMacro).BE.LoSpentCum(Des(0).NumStages) - tCum(ii - 1))
						End If
					Next ii
				End If
				
				' Runs only after all stages are final, because each call reads the final-stage
				' cumulative (index LenDesInfProp) or the previous stage. For stage 1 the previous
				' value is element 0.
				For ii = 1 To Des(0).NumStages
					
					' Mode 0 calls relate a value to the final cumulative total; the mode 1 call
					' takes the current and previous cumulative values and writes the incremental
					' column.
					ComputeIncrementalPct(0, Des(iMacro).BE.LoSpentPctCum(ii), Des(iMacro).BE.LoSpentCum(ii), Des(iMacro).BE.LoSpentCum(LenDesInfProp))
					ComputeIncrementalPct(1, Des(iMacro).BE.LoSpentInc(ii), Des(iMacro).BE.LoSpentCum(ii), Des(iMacro).BE.LoSpentCum(ii - 1))
					ComputeIncrementalPct(0, Des(iMacro).BE.LoSpentPctInc(ii), Des(iMacro).BE.LoSpentInc(ii), Des(iMacro).BE.LoSpentCum(LenDesInfProp))
					ComputeIncrementalPct(0, DesSE(iMacro).BE.LoSpentPctCum(ii), DesSE(iMacro).BE.LoSpentCum(ii), DesSE(iMacro).BE.LoSpentCum(LenDesInfProp))
					ComputeIncrementalPct(1, DesSE(iMacro).BE.LoSpentInc(ii), DesSE(iMacro).BE.LoSpentCum(ii), DesSE(iMacro).BE.LoSpentCum(ii - 1))
					ComputeIncrementalPct(0, DesSE(iMacro).BE.LoSpentPctInc(ii), DesSE(iMacro).BE.LoSpentInc(ii), DesSE(iMacro).BE.LoSpentCum(LenDesInfProp))
					
				Next ii
				
			End If
			
			' Later entries take entry 0's drift count and report id. Their Del arrays are
			' re-created, which discards whatever Del data they held before.
			If (iMacro > 0) Then
				Des(iMacro).NumDels = Des(0).NumDels
				Des(iMacro).iDelRptId = Des(0).iDelRptId
				ReDim Des(iMacro).Del(Des(iMacro).NumDels)
				DesSE(iMacro).NumDels = DesSE(0).NumDels
				DesSE(iMacro).iDelRptId = DesSE(0).iDelRptId
				ReDim DesSE(iMacro).Del(DesSE(iMacro).NumDels)
			End If
			
			' Each drift from entry 0 is copied into this entry, and its per-stage result arrays
			' are re-created at entry 0's stage count, starting from zero.
			For ii = 1 To Des(0).NumDels
				If (iMacro > 0) Then
					Des(iMacro).Drift = Des(0).Drift
					Des(iMacro).NumDels = Des(0).NumDels
					DesSE(iMacro).Drift = DesSE(0).Drift
					DesSE(iMacro).NumDels = DesSE(0).NumDels
				End If
				If (iMacro > 0) Then
					Des(iMacro).Del(ii).Drift = Des(0).Del(ii).Drift
					Des(iMacro).Del(ii).Delta = Des(0).Del(ii).Delta
					DesSE(iMacro).Del(ii).Drift = DesSE(0).Del(ii).Drift
					DesSE(iMacro).Del(ii).Delta = DesSE(0).Del(ii).Delta
				End If
				ReDim Des(iMacro).Del(ii).PD(Des(0).NumStages)
				ReDim Des(iMacro).Del(ii).PD_Beta(Des(0).NumStages)
				ReDim Des(iMacro).Del(ii).QPos(Des(0).NumStages)
				ReDim Des(iMacro).Del(ii).QNeg(Des(0).NumStages)
				ReDim Des(iMacro).Del(ii).EffBndLow(Des(0).NumStages)
				ReDim Des(iMacro).Del(ii).EffBndUp(Des(0).NumStages)
				ReDim DesSE(iMacro).Del(ii).PD(DesSE(0).NumStages)
				ReDim DesSE(iMacro).Del(ii).QPos(DesSE(0).NumStages)
				ReDim DesSE(iMacro).Del(ii).QNeg(DesSE(0).NumStages)
				' These inputs to SolveIterations are reset for every drift, so no value carries
				' over from the previous drift.
				T1 = ConstantTable2.ConstantKeyValue(9)
				iOpt = ConstantTable2.ConstantHashValue(158)
				AlphaNomNum = 0
				lookb = 0
				
				' This test uses entry 0's BoundarySpec, while the spending block above tests each
				' entry's own. SolveIterations always gets entry 0's spending settings, but it
				' gets this entry's iKC, drift, SaveSpent and output arrays.
				If Des(0).BE.BoundarySpec = 0 Then
					SolveIterations(ConstantTable2.ConstantHashValue(12), Des(0).NumStages, Des(0).BE.NumSkipped, Des(0).BE.Skipped, _
								DesSE(0).BE.NumSkipped, DesSE(0).BE.Skipped, Des(0).BE.FuncID, Des(0).BE.FuncParm, Des(0).BE.FuncCustom, _
								DesSE(0).BE.FuncID, DesSE(0).BE.FuncParm, DesSE(0).BE.FuncCustom, 0, T1, iOpt, Des(0).TestAlpha, _
								AlphaNomNum, DesSE(0).BFE.ErrorLevel, AlphaNomDenom, iKC, Des(0).Sides, lookb, Des(iMacro).Del(ii).Drift, _
								DesSE(0).BFE.Binding, SaveSpent, c, Des(iMacro).Del(ii).EffBndLow, Des(iMacro).Del(ii).EffBndUp, _
								Des(iMacro).Del(ii).PD, Des(iMacro).Del(ii).PD_Beta, Des(iMacro).Del(ii).QPos, Des(iMacro).Del(ii).QNeg, _
								ConstantTable2.ConstantKeyValue(103), ConstantTable2.ConstantKeyValue(206), Frm)
										
				Else
					' When boundaries are entered, each stage copies its Z value. A skipped stage
					' gets MaxX instead, signed by wPower.
					For i = 1 To Des(0).NumStages
						k = 0
						If (Des(0).BE.NumSkipped > 0) Then
							For iSkip = 1 To Des(0).BE.NumSkipped
								If (i = Des(0).BE.Skipped(iSkip)) Then
									k = 1
									Exit For
								End If
							Next iSkip
						End If
						
						With Des(iMacro).Del(ii)
							If (k = 0) Then
								If (wPower = 1) Then
									'**      If od iteration                                                    **
									Select Case Des(0).AlternativeHypoHold
										Case 0
											' With AlternativeHypoHold = 0 the sign of the
											' final-stage entry decides whether every stage's
											' value is used as is or negated. Cases 1 and 2 fix
											' the sign directly.
											If (Des(0).BE.ZsEntered(Des(0).NumStages) > 0.0#) Then
												.EffBndUp(i) = Des(0).BE.ZsEntered(i)
											Else
												.EffBndUp(i) = -Des(0).BE.ZsEntered(i)
											End If
										Case 1
											.EffBndUp(i) = -Des(0).BE.ZsEntered(i)
										Case 2
											.EffBndUp(i) = Des(0).BE.ZsEntered(i)
									End Select
								Else
									'**      If ie iteration                                                    **
									Select Case Des(0).AlternativeHypoHold
										Case 0
											If (Des(0).BH.ZsEntered(Des(0).NumStages) < 0.0#) Then
												.EffBndUp(i) = Des(0).BH.ZsEntered(i)
											Else
												.EffBndUp(i) = -Des(0).BH.ZsEntered(i)
											End If
										Case 1
											.EffBndUp(i) = Des(0).BH.ZsEntered(i)
										Case 2
											.EffBndUp(i) = -Des(0).BH.ZsEntered(i)
									End Select
								End If
							Else
								If (wPower = 1) Then
									.EffBndUp(i) = MaxX
								Else
									.EffBndUp(i) = -MaxX
								End If
							End If
						End With
						
						k = 0
						' Held-back stages get -MaxX as the lower bound whatever wPower is, and
						' they skip the lower skip check.
						If (iKC > 0 And i <= iKC) Then
							Des(iMacro).Del(ii).EffBndLow(i) = -MaxX
						Else
							If (DesSE(0).BE.NumSkipped > 0) Then
								For iSkip = 1 To DesSE(0).BE.NumSkipped
									If (i = DesSE(0).BE.Skipped(iSkip)) Then
										k = 1
										Exit For
									End If
								Next iSkip
							End If
							
							With Des(iMacro).Del(ii)
								If (k = 0) Then
									If (wPower = 1) Then
										Select Case Des(0).AlternativeHypoHold
											Case 0
												' Mirrors the upper-bound rule, reading DesSE(0).BFE
												' when wPower = 1 and DesSE(0).BFH otherwise.
												If (DesSE(0).BFE.ZsEntered(Des(0).NumStages) > 0.0#) Then
													.EffBndLow(i) = DesSE(0).BFE.ZsEntered(i)
												Else
													.EffBndLow(i) = -DesSE(0).BFE.ZsEntered(i)
												End If
											Case 1
												.EffBndLow(i) = -DesSE(0).BFE.ZsEntered(i)
											Case 2
												.EffBndLow(i) = DesSE(0).BFE.ZsEntered(i)
										End Select
									Else
										Select Case Des(0).AlternativeHypoHold
											Case 0
												If (DesSE(0).BFH.ZsEntered(Des(0).NumStages) < 0.0#) Then
													.EffBndLow(i) = DesSE(0).BFH.ZsEntered(i)
												Else
													.EffBndLow(i) = -DesSE(0).BFH.ZsEntered(i)
												End If
											Case 1
												.EffBndLow(i) = DesSE(0).BFH.ZsEntered(i)
											Case 2
												.EffBndLow(i) = -DesSE(0).BFH.ZsEntered(i)
										End Select
									End If
								Else
									If (wPower = 1) Then
										.EffBndLow(i) = -MaxX
									Else
										.EffBndLow(i) = MaxX
									End If
								End If
							End With
						End If
						
					Next i
				End If
				
				' Re-created arrays start at zero, so with entered boundaries PowerSpend stays all
				' zero.
				ReDim Des(iMacro).Del(ii).PowerSpend(Des(0).NumStages)
				ReDim Des(iMacro).Del(ii).AlphaNom(Des(0).NumStages)
				ReDim DesSE(iMacro).Del(ii).PowerSpend(DesSE(0).NumStages)
				ReDim DesSE(iMacro).Del(ii).AlphaNom(DesSE(0).NumStages)
				
				For i = 1 To Des(0).NumStages
					Select Case Des(0).AlternativeHypo
						Case 0
							' Two-sided: the upper tail beyond EffBndUp plus the upper tail beyond
							' the absolute lower bound. For bounds 1.96 and -1.96 this gives about
							' 0.025 + 0.025 = 0.05. Case 1 keeps only the lower term and case 2
							' only the upper term.
							Des(iMacro).Del(ii).AlphaNom(i) = 1 - ApproximationMath.StandardNormalCdf(Des(iMacro).Del(ii).EffBndUp(i)) + 1 - ApproximationMath.StandardNormalCdf(Math.Abs(Des(iMacro).Del(ii).EffBndLow(i)))
						Case 1
							Des(iMacro).Del(ii).AlphaNom(i) = 1 - ApproximationMath.StandardNormalCdf(Math.Abs(Des(iMacro).Del(ii).EffBndLow(i)))
						Case 2
							Des(iMacro).Del(ii).AlphaNom(i) = 1 - ApproximationMath.StandardNormalCdf(Des(iMacro).Del(ii).EffBndUp(i))
					End Select
					
					'**   If boundaries entered ..................
					If (Des(0).BE.BoundarySpec <> 0) Then GoTo NextI
					
					' PowerSpend is a running sum of QPos + QNeg as filled by SolveIterations, so
					' stage i holds the total up to and including i.
					If (i = 1) Then
						Des(iMacro).Del(ii).PowerSpend(i) = Des(iMacro).Del(ii).QPos(i) + Des(iMacro).Del(ii).QNeg(i)
					Else
						Des(iMacro).Del(ii).PowerSpend(i) = Des(iMacro).Del(ii).PowerSpend(i - 1) + Des(iMacro).Del(ii).QPos(i) + Des(iMacro).Del(ii).QNeg(i)
					End If
NextI: 
				Next i
			Next ii
		Next iMacro
		
	End Sub
End Module
