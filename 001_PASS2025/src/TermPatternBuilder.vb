''' <summary>
''' Builds the term structures for a model with up to four main factors (terms 1 to 4), six two-way
''' interactions (5 to 10), four three-way interactions (11 to 14) and one four-way interaction
''' (15), all held in Data.Mdl.Term. ConfigureTerm sets one term at a time from a panel value. It
''' records whether the term is active, how many levels it has and which main factors it uses, and
''' it checks level counts that earlier terms have set. PropagateTermPatterns derives each active
''' interaction's pattern from its main factors' patterns. BuildExtendedPatterns lays each active
''' term's pattern over a grid of all the main factors. BuildDDiffCombos enumerates every
''' combination of the terms' DDiff values.
''' </summary>
Module TermPatternBuilder
	''' <summary>
	''' Counts DDiff combinations as the product of all 15 terms' NumDDiffs. It then fills each
	''' term's DDiffCombo so that position N, read across the 15 terms, gives the N-th combination.
	''' It also sets MultipleDDiffTerm to the index of the one active term with more than one DDiff,
	''' or to -1 if there are several such terms. That field is not reset first, so it must hold 0
	''' on entry for the result to mean this.
	''' </summary>
	Public Sub BuildDDiffCombos(ByRef Data As MixedModelTypes.MxM_Type)

		Dim NumAdd As Integer
		Dim T As Integer

		' Count the number of design combinations (levels)
		With Data.Mdl
			.NumDDiffCombos = 1
		End With
		For T = 1 To 15
			' A term with no DDiffs is treated as having one, stored in a fresh single-entry DDiff
			' that holds the default value. It then contributes a factor of 1 to the product and a
			' single pass of its loop below.
			If Data.Mdl.Term(T).NumDDiffs < 1 Then
				Data.Mdl.Term(T).NumDDiffs = 1
				ReDim Data.Mdl.Term(T).DDiff(1)
			End If
			Data.Mdl.NumDDiffCombos = Data.Mdl.NumDDiffCombos * Data.Mdl.Term(T).NumDDiffs
		Next T

		' Build a vector of these combinations.
		With Data
			'Make space in .DDiffCombo
			For T = 1 To 15
				' ReDim without Preserve discards earlier combos. Index 0 is unused, so entries
				' run from 1 to NumDDiffCombos.
				ReDim .Mdl.Term(T).DDiffCombo(.Mdl.NumDDiffCombos)
				If (.Mdl.Term(T).Active <> 0 And .Mdl.Term(T).NumDDiffs > 1) Then
					If (.Mdl.MultipleDDiffTerm = 0) Then
						.Mdl.MultipleDDiffTerm = T
					ElseIf .Mdl.MultipleDDiffTerm > 0 Then
						.Mdl.MultipleDDiffTerm = -1
					End If
				End If
			Next T

			NumAdd = 0
			' There is one loop per term, and term 15 varies fastest. Example: term 1 has 2
			' DDiffs, term 2 has 3, and every other term has 1, so NumDDiffCombos is 6. Combos 1
			' to 3 pair term 1's first DDiff with term 2's DDiffs 1, 2 and 3, and combos 4 to 6 do
			' the same with term 1's second DDiff. NumAdd finishes equal to NumDDiffCombos.
			For m = 1 To .Mdl.Term(1).NumDDiffs
				For k = 1 To .Mdl.Term(2).NumDDiffs
					For i = 1 To .Mdl.Term(3).NumDDiffs
						For j = 1 To .Mdl.Term(4).NumDDiffs
							For g = 1 To .Mdl.Term(5).NumDDiffs
								For f = 1 To .Mdl.Term(6).NumDDiffs
									For l = 1 To .Mdl.Term(7).NumDDiffs
										For n = 1 To .Mdl.Term(8).NumDDiffs
											For p = 1 To .Mdl.Term(9).NumDDiffs
												For q = 1 To .Mdl.Term(10).NumDDiffs
													For u = 1 To .Mdl.Term(11).NumDDiffs
														For v = 1 To .Mdl.Term(12).NumDDiffs
															For w = 1 To .Mdl.Term(13).NumDDiffs
																For y = 1 To .Mdl.Term(14).NumDDiffs
																	For z = 1 To .Mdl.Term(15).NumDDiffs
																		NumAdd = NumAdd + 1
																		.Mdl.Term(1).DDiffCombo(NumAdd) = .Mdl.Term(1).DDiff(m)
																		.Mdl.Term(2).DDiffCombo(NumAdd) = .Mdl.Term(2).DDiff(k)
																		.Mdl.Term(3).DDiffCombo(NumAdd) = .Mdl.Term(3).DDiff(i)
																		.Mdl.Term(4).DDiffCombo(NumAdd) = .Mdl.Term(4).DDiff(j)

																		.Mdl.Term(5).DDiffCombo(NumAdd) = .Mdl.Term(5).DDiff(g)
																		.Mdl.Term(6).DDiffCombo(NumAdd) = .Mdl.Term(6).DDiff(f)
																		.Mdl.Term(7).DDiffCombo(NumAdd) = .Mdl.Term(7).DDiff(l)
																		.Mdl.Term(8).DDiffCombo(NumAdd) = .Mdl.Term(8).DDiff(n)
																		.Mdl.Term(9).DDiffCombo(NumAdd) = .Mdl.Term(9).DDiff(p)
																		.Mdl.Term(10).DDiffCombo(NumAdd) = .Mdl.Term(10).DDiff(q)

																		.Mdl.Term(11).DDiffCombo(NumAdd) = .Mdl.Term(11).DDiff(u)
																		.Mdl.Term(12).DDiffCombo(NumAdd) = .Mdl.Term(12).DDiff(v)
																		.Mdl.Term(13).DDiffCombo(NumAdd) = .Mdl.Term(13).DDiff(w)
																		.Mdl.Term(14).DDiffCombo(NumAdd) = .Mdl.Term(14).DDiff(y)

																		.Mdl.Term(15).DDiffCombo(NumAdd) = .Mdl.Term(15).DDiff(z)
																	Next z
																Next y
															Next w
														Next v
													Next u
												Next q
											Next p
										Next n
									Next l
								Next f
							Next g
						Next j
					Next i
				Next k
			Next m
		End With

	End Sub

	''' <summary>
	''' For each term with Active = 1, builds PatternExt as a grid over the four main factors and
	''' then normalizes it in place. The term's own factors contribute their Pattern values, and the
	''' other factors contribute zeros. Only the patterns of terms 1 to 4 are read.
	''' </summary>
	Public Sub BuildExtendedPatterns(ByRef Data As MixedModelTypes.MxM_Type)

		' Create the full factorial design
		Dim L, K, i, theT, NumFacts, LevI As Integer
		Dim NumLevels(), level() As Integer
		' L is the product of the level counts of the active main factors, and it sizes
		' PatternExt. Example: A with 2 levels, B with 3 and C with 2 are active and D is
		' inactive, which gives L = 12.
		L = 1
		For K = 1 To 4
			If Data.Mdl.Term(K).Active = 1 Then L = L * Data.Mdl.Term(K).NumLevels
		Next K

		For theT = 1 To 15
			With Data.Mdl.Term(theT)
				' The GoTo jumps to the Next, so an inactive term keeps its previous PatternExt.
				If (.Active <> 1) Then GoTo CheckNextTerm
				ReDim .PatternExt(L)

				'   Create the storage for the full factorial levels
				ReDim NumLevels(4)
				ReDim level(4)

				' Fill in the factor levels
				NumFacts = .NumFactors
				For K = 1 To NumFacts
					' Factor holds main-factor indices from 1 to 4, so each main factor that
					' belongs to the term is flagged with 1.
					NumLevels(.Factor(K)) = 1
				Next K

				Dim LT(4) As LinearModelTypes.ValueArray
				' Each main factor gets a level vector. If it is in the term, the vector is its
				' Pattern. If it is active but outside the term, the vector is zeros over its
				' levels. If it is inactive, the vector is a single zero, which keeps that grid
				' dimension at size one.
				For I = 1 To 4
					If NumLevels(I) = 1 Then
						' This is an active term, so copy its levels into the array
						level(I) = Data.Mdl.Term(I).NumLevels
						ReDim LT(I).Values(level(I))

						For LevI = 1 To level(I)
							LT(I).Values(LevI) = Data.Mdl.Term(I).Pattern(LevI)
						Next LevI

					Else
						If Data.Mdl.Term(I).Active <> 0 Then
							level(I) = Data.Mdl.Term(I).NumLevels
							ReDim LT(I).Values(level(I))
							For LevI = 1 To level(I)
								LT(I).Values(LevI) = 0.0#
							Next LevI
						Else
							level(I) = 1
							ReDim LT(I).Values(1)
							LT(I).Values(1) = 0.0#
						End If
					End If
				Next I

				' BuildGridLabels receives the four vectors and returns the level count, values
				' and labels in NumLevelsExt, PatternExt and LabExt.
				MatrixOperations.BuildGridLabels(level(1), LT(1).Values, level(2), LT(2).Values, level(3), LT(3).Values, level(4), LT(4).Values, .NumLevelsExt, .PatternExt, .LabExt)
				Dim NewMax As Double
				Dim MaxLevel As Integer
				Dim TempLevels() As Double
				' NormalizeValues returns the scaled values in TempLevels, and they are copied
				' back over PatternExt for levels 1 to NumLevelsExt.
				ModelMatrixBuilder.NormalizeValues(.NumLevelsExt, .PatternExt, NewMax, TempLevels)
				MaxLevel = .NumLevelsExt
				For i = 1 To MaxLevel
					.PatternExt(i) = TempLevels(i)
				Next i
			End With

CheckNextTerm:
		Next theT

	End Sub

	''' <summary>
	''' Rebuilds Pattern, Lab and NumLevels for each active interaction term from the patterns of
	''' the factors listed in its Factor array, then normalizes those patterns. The main factors'
	''' patterns and level counts must already be set. They are read here but not normalized.
	''' </summary>
	Public Sub PropagateTermPatterns(ByRef Data As MixedModelTypes.MxM_Type)

		Dim Lo, T, F1, F2, F3, F4 As Integer
		Dim Lev1, Lev2, Lev3, Lev4, NewLevels As Integer
		Dim temp() As Double
		Dim newmax As Double
		'   Create the new terms
		For T = 5 To 10
			If Data.Mdl.Term(T).Active = 1 Then
				F1 = Data.Mdl.Term(T).Factor(1)
				F2 = Data.Mdl.Term(T).Factor(2)
				Lev1 = Data.Mdl.Term(F1).NumLevels
				Lev2 = Data.Mdl.Term(F2).NumLevels
				MatrixOperations.BuildPairLabels(Lev1, Data.Mdl.Term(F1).Pattern, Lev2, Data.Mdl.Term(F2).Pattern, NewLevels, Data.Mdl.Term(T).Pattern, Data.Mdl.Term(T).Lab)
				' NumLevels is replaced by the count the builder returns, overriding the product
				' that ConfigureTerm stored.
				Data.Mdl.Term(T).NumLevels = NewLevels
			End If
		Next T
		For T = 11 To 14
			If Data.Mdl.Term(T).Active = 1 Then
				F1 = Data.Mdl.Term(T).Factor(1)
				F2 = Data.Mdl.Term(T).Factor(2)
				F3 = Data.Mdl.Term(T).Factor(3)
				Lev1 = Data.Mdl.Term(F1).NumLevels
				Lev2 = Data.Mdl.Term(F2).NumLevels
				Lev3 = Data.Mdl.Term(F3).NumLevels
				MatrixOperations.BuildTensorLabels(Lev1, Data.Mdl.Term(F1).Pattern, Lev2, Data.Mdl.Term(F2).Pattern, Lev3, Data.Mdl.Term(F3).Pattern, NewLevels, Data.Mdl.Term(T).Pattern, Data.Mdl.Term(T).Lab)
				Data.Mdl.Term(T).NumLevels = NewLevels
			End If
		Next T
		For T = 15 To 15
			If Data.Mdl.Term(T).Active = 1 Then
				F1 = Data.Mdl.Term(T).Factor(1)
				F2 = Data.Mdl.Term(T).Factor(2)
				F3 = Data.Mdl.Term(T).Factor(3)
				F4 = Data.Mdl.Term(T).Factor(4)
				Lev1 = Data.Mdl.Term(F1).NumLevels
				Lev2 = Data.Mdl.Term(F2).NumLevels
				Lev3 = Data.Mdl.Term(F3).NumLevels
				Lev4 = Data.Mdl.Term(F4).NumLevels
				MatrixOperations.BuildGridLabels(Lev1, Data.Mdl.Term(F1).Pattern, Lev2, Data.Mdl.Term(F2).Pattern, Lev3, Data.Mdl.Term(F3).Pattern, Lev4, Data.Mdl.Term(F4).Pattern, NewLevels, Data.Mdl.Term(T).Pattern, Data.Mdl.Term(T).Lab)
				Data.Mdl.Term(T).NumLevels = NewLevels
			End If
		Next T

		' Normalization runs only after every interaction has been built. Each active term's
		' scaled values in temp overwrite its Pattern for levels 1 to NumLevels.
		For T = 5 To 15
			With Data.Mdl.Term(T)
				If (.Active = 1) Then
					ModelMatrixBuilder.NormalizeValues(.NumLevels, .Pattern, newmax, temp)
					For Lo = 1 To .NumLevels
						.Pattern(Lo) = temp(Lo)
					Next Lo
				End If
			End With
		Next T

	End Sub

	''' <summary>
	''' Configures term predwin (1 to 15) from the first value of Panel(NumPanels). The first Select
	''' records in SVF the term's main factors and lists the lower-order terms an interaction
	''' contains. The second Select applies that information. Terms must be configured in ascending
	''' order, because interactions check level counts set by the main factors and by lower
	''' interactions.
	''' </summary>
	Public Sub ConfigureTerm(ByRef predwin As Integer, ByRef NumPanels As Integer, ByRef Data As MixedModelTypes.MxM_Type, ByRef Panel() As PassStructures.PanelObjType)
		Dim NumFacts, NumPairs, NumTriples, Lo As Integer
		Dim NFAC(4) As Integer
		Dim SVF(4) As Integer
		Dim PairTerm(6) As Integer
		Dim TripleTerm(4) As Integer

		' Store the factors associated with the term
		Select Case predwin
			Case 5		' A.B
				NumFacts = 2
				SVF(1) = 1
				SVF(2) = 2

			Case 6		' A.C
				NumFacts = 2
				SVF(1) = 1
				SVF(2) = 3

			Case 7		' A.D
				NumFacts = 2
				SVF(1) = 1
				SVF(2) = 4

			Case 8		' B.C
				NumFacts = 2
				SVF(1) = 2
				SVF(2) = 3

			Case 9		' B.D
				NumFacts = 2
				SVF(1) = 2
				SVF(2) = 4

			Case 10		' C.D
				NumFacts = 2
				SVF(1) = 3
				SVF(2) = 4

			Case 11		' A.B.C
				NumFacts = 3
				SVF(1) = 1
				SVF(2) = 2
				SVF(3) = 3
				NumPairs = 3
				PairTerm(1) = 5
				PairTerm(2) = 6
				PairTerm(3) = 8

			Case 12		' A.B.D
				NumFacts = 3
				SVF(1) = 1
				SVF(2) = 2
				SVF(3) = 4
				NumPairs = 3
				PairTerm(1) = 5
				PairTerm(2) = 7
				PairTerm(3) = 9

			Case 13		' A.C.D
				NumFacts = 3
				SVF(1) = 1
				SVF(2) = 3
				SVF(3) = 4
				NumPairs = 3
				PairTerm(1) = 6
				PairTerm(2) = 7
				PairTerm(3) = 10

			Case 14		' B.C.D
				NumFacts = 3
				SVF(1) = 2
				SVF(2) = 3
				SVF(3) = 4
				NumPairs = 3
				PairTerm(1) = 8
				PairTerm(2) = 9
				PairTerm(3) = 10

			Case 15		' A.B.C.D
				NumFacts = 4
				SVF(1) = 1
				SVF(2) = 2
				SVF(3) = 3
				SVF(4) = 4
				NumPairs = 6
				PairTerm(1) = 5
				PairTerm(2) = 6
				PairTerm(3) = 7
				PairTerm(4) = 8
				PairTerm(5) = 9
				PairTerm(6) = 10
				NumTriples = 4
				TripleTerm(1) = 11
				TripleTerm(2) = 12
				TripleTerm(3) = 13
				TripleTerm(4) = 14
		End Select

		' Now fill in terms into the main structure
		Select Case predwin
			Case 1 To 4		' Main factors
				With Data.Mdl.Term(predwin)
					' The panel value is normalized, made non-negative and rounded by CInt, and
					' zero becomes one level. Active is set to 1 only when there are at least two
					' levels; otherwise it keeps its current value.
					.NumLevels = CInt(Math.Abs(NumericHelpers.GetNumberNormalized(Panel(NumPanels).ValueArray(0))))
					If .NumLevels = 0 Then .NumLevels = 1
					If .NumLevels > 1 Then .Active = 1
					If .Active = 1 Then
						.NumFactors = 1
						ReDim .Factor(.NumFactors)
						.Factor(1) = predwin
					End If
				End With

			Case 5 To 10		' Two-way interactions
				With Data.Mdl.Term(predwin)
					' For an interaction, the panel value is the active flag. An inactive
					' interaction keeps NumLevels = 1, which is the condition the later checks on
					' lower-order terms test for.
					.Active = CInt(Panel(NumPanels).ValueArray(0))
					.NumLevels = 1
					If .Active = 1 Then
						.NumFactors = NumFacts
						ReDim .Factor(.NumFactors)
						For Lo = 1 To NumFacts
							.Factor(Lo) = SVF(Lo)
							NFAC(Lo) = Data.Mdl.Term(SVF(Lo)).NumLevels
							' Each factor needs at least two levels. Otherwise an error is raised
							' whose message combines string-table text with the term and factor
							' labels.
							If NFAC(Lo) <= 1 Then
								Err.Description = StringTable.GetString(2584585) & .Label & StringTable.GetString(2576159) & Data.Mdl.Term(SVF(Lo)).Label & StringTable.GetString(2576230)
								Err.Raise(ConstantTable2.ConstantHashValue(766))
							End If
							' NumLevels is the product of the factors' level counts. Example: A.B
							' with 2 and 3 levels gives 6.
							.NumLevels = .NumLevels * NFAC(Lo)
						Next Lo
					End If
				End With

			Case 11 To 14		' Three-way interactions
				With Data.Mdl.Term(predwin)
					.Active = CInt(Panel(NumPanels).ValueArray(0))
					.NumLevels = 1

					If .Active = 1 Then
						.NumFactors = NumFacts
						ReDim .Factor(.NumFactors)
						For Lo = 1 To NumFacts
							.Factor(Lo) = SVF(Lo)
							NFAC(Lo) = Data.Mdl.Term(SVF(Lo)).NumLevels
							If NFAC(Lo) <= 1 Then
								Err.Description = StringTable.GetString(2584585) & .Label & StringTable.GetString(2576159) & Data.Mdl.Term(SVF(Lo)).Label & StringTable.GetString(2576230)
								Err.Raise(ConstantTable2.ConstantHashValue(766))
							End If
							' An inactive pair term has NumLevels 1, while an active one has at
							' least 4. So this test requires every pair term inside the triple to
							' be active and already configured. The loop below applies the same
							' test to all NumPairs pair terms.
							If Data.Mdl.Term(PairTerm(Lo)).NumLevels <= 1 Then
								Err.Description = StringTable.GetString(2584585) & .Label & StringTable.GetString(2576290) & Data.Mdl.Term(PairTerm(Lo)).Label & StringTable.GetString(2576359)
								Err.Raise(ConstantTable2.ConstantHashValue(766))
							End If
							.NumLevels = .NumLevels * NFAC(Lo)
						Next Lo

						For Lo = 1 To NumPairs
							If Data.Mdl.Term(PairTerm(Lo)).NumLevels <= 1 Then
								Err.Description = StringTable.GetString(2584585) & .Label & StringTable.GetString(2576290) & Data.Mdl.Term(PairTerm(Lo)).Label & StringTable.GetString(2576359)
								Err.Raise(ConstantTable2.ConstantHashValue(766))
							End If
						Next Lo
					End If
				End With

			' This case handles term 15. The same level-count test requires all six pair terms and
			' all four triple terms to be active.
			Case Else		' Four-way interaction
				With Data.Mdl.Term(predwin)
					.Active = CInt(Panel(NumPanels).ValueArray(0))
					.NumLevels = 1
					If .Active = 1 Then
						.NumFactors = NumFacts
						ReDim .Factor(.NumFactors)
						For Lo = 1 To NumFacts
							.Factor(Lo) = SVF(Lo)
							NFAC(Lo) = Data.Mdl.Term(SVF(Lo)).NumLevels
							If NFAC(Lo) <= 1 Then
								Err.Description = StringTable.GetString(2584585) & .Label & StringTable.GetString(2576159) & Data.Mdl.Term(SVF(Lo)).Label & StringTable.GetString(2576230)
								Err.Raise(ConstantTable2.ConstantHashValue(766))
							End If
							.NumLevels = .NumLevels * NFAC(Lo)
						Next Lo

						' Check for a minimum of two levels for each lower-order term
						For Lo = 1 To NumPairs
							If Data.Mdl.Term(PairTerm(Lo)).NumLevels <= 1 Then
								Err.Description = StringTable.GetString(2584585) & .Label & StringTable.GetString(2576290) & Data.Mdl.Term(PairTerm(Lo)).Label & StringTable.GetString(2576359)
								Err.Raise(ConstantTable2.ConstantHashValue(766))
							End If
						Next Lo

						For Lo = 1 To NumTriples
							If Data.Mdl.Term(TripleTerm(Lo)).NumLevels <= 1 Then
								Err.Description = StringTable.GetString(2584585) & .Label & StringTable.GetString(2576290) & Data.Mdl.Term(TripleTerm(Lo)).Label & StringTable.GetString(2576359)
								Err.Raise(ConstantTable2.ConstantHashValue(766))
							End If
						Next Lo
					End If
				End With
		End Select
	End Sub

End Module
