' Fits a mixed model by iterative likelihood search and derives an approximate F test for linear
' contrasts of the fixed effects. The fit keeps a pool of snapshot slots, one per iteration. Each
' iteration clones the previous slot into the next and refines it, so earlier estimates survive
' and the best slot can be copied back at the end. The subject-level routines add one subject's
' derivative and permutation contributions into running totals held in a pool slot's HyData. The
' contrast test then combines those totals, the slot's fixed-effect estimates and the weight
' matrix W into degrees of freedom, a scale factor and a probability.
Option Strict Off
Option Explicit On
Module ModelEstimation

	''' <summary>
	''' Adds subject a's contribution to the derivative totals in d.Pool(b).HyData. k is that
	''' subject's observation count and m the number of fixed-effect columns. It expects V, V1 and
	''' V1X in that HyData to already hold k-by-k and k-by-m matrices for this subject.
	''' </summary>
	Public Sub AccumulateGradient(ByRef a As Integer, ByRef b As Integer, ByRef d As MixedModelTypes.MxM_Type, ByRef e As MixedModelTypes.MxM_SDataType, ByRef f As MatrixOps.MatrixType(,))
		Dim n, p, r, s, x, z As Integer
		Dim i, j, u, v, h, g As Integer
		Dim k, m As Integer
		Dim gi As Double
		Dim t As Object
		Dim ai(,) As Double
		Dim ch(,) As Double
		Dim di(,) As Double
		Dim hy As MixedModelTypes.MxM_SData2Type

		k = d.Subject(a).N
		' Works in a clone so that per-subject products (D, DV, DX, P, S, Q) do not overwrite the
		' pool's accumulated totals; only the ScaleAndAddMatrix calls and TrDVDV write back into
		' d.Pool(b).HyData.
		hy = CType(d.Pool(b).HyData.Clone, MixedModelTypes.MxM_SData2Type)

		m = d.MdlF.NumXs
		'Partial derivatives of variance parameters for the case of zero random effects.
		For n = 1 To d.NumPlist
			' Reallocating clears ai for each parameter n, so cells not set below contribute
			' nothing.
			ReDim ai(k, k)
			h = d.PList(n).CType_Renamed
			' For a parameter with CType 0, the derivative matrix is copied directly from
			' f(component, parm). Otherwise it is summed from the repeated-measure details of the
			' subject's observation pairs.
			If h = 0 Then
				j = d.PList(n).Component
				r = d.PList(n).Parm
				With f(j, r)
					For x = 1 To k
						For z = 1 To k
							ai(x, z) = .Values(x, z)
						Next z
					Next x
				End With
			Else
				With d.Subject(a)
					For x = 1 To k
						t = .Tmi(x)
						r = .Perm(x)
						For z = x To k
							t = .Tmi(z)
							s = .Perm(z)
							' Only observation pairs with the same Perm value receive a
							' derivative, giving a block pattern in ai; all other cells keep their
							' cleared value.
							If r = s Then
								For j = 1 To d.NumRepeated
									i = d.Pool(b).Perm(r).PermutationGroups(j)
									With d.Pool(b).ParmR(j).RepeatedGroups(i).VDetails(x, z)
										' Each VDetails cell can depend on up to three
										' parameter-list entries. Row 0 of DerivativeMatrix holds
										' the first derivative for the cell's u-th parameter, and
										' contributions are summed over all repeated groups j.
										If n = .Parm(1).PListId Then
											ai(x, z) = ai(x, z) + .DerivativeMatrix(0, 1)
										End If
										If n = .Parm(2).PListId Then
											ai(x, z) = ai(x, z) + .DerivativeMatrix(0, 2)
										End If
										If n = .Parm(3).PListId Then
											ai(x, z) = ai(x, z) + .DerivativeMatrix(0, 3)
										End If
									End With
								Next j
							End If
							' Mirrors the upper-triangle value so ai stays symmetric, since z only
							' runs from x to k.
							ai(z, x) = ai(x, z)
						Next z
					Next x
				End With
			End If
			' D is formed from V1 and ai with mode flag -1, and DV from D and V. P from the fixed
			' design and D is added to the pool total, while DV and DX stay in hy for the pair
			' loop below.
			MatrixOps.ComputeSymmetricProduct(-1, k, k, d.Pool(b).HyData.V1, ai, hy.Pvec(n).D)
			MatrixOps.MultiplyTransposedLeft(0, k, k, k, hy.Pvec(n).D, d.Pool(b).HyData.V, hy.Pvec(n).DV)
			MatrixOps.ComputeSymmetricProduct(1, k, m, e.FixedDesign, hy.Pvec(n).D, hy.Pvec(n).P)
			MatrixOps.ScaleAndAddMatrix(m, m, ConstantTable2.ConstantKeyValue(0), hy.Pvec(n).P, d.Pool(b).HyData.Pvec(n).P)
			MatrixOps.MultiplyTransposedLeft(0, k, k, m, hy.Pvec(n).D, e.FixedDesign, hy.Pvec(n).DX)
		Next n
		'Partial derivatives of covariance parameters for the case of zero RE
		For n = 1 To d.NumPlist
			' Every ordered pair (n, p) is visited. ch is non-empty only when both entries share
			' CType, Component and grp (h = 0) and the CType is nonzero (g = 0); otherwise ch
			' stays cleared but S, Q and TrDVDV are still accumulated.
			For p = 1 To d.NumPlist
				ReDim ch(k, k)
				h = 0
				If d.PList(n).CType_Renamed = d.PList(p).CType_Renamed Then
					If d.PList(n).Component = d.PList(p).Component Then
						If d.PList(n).grp <> d.PList(p).grp Then h = 1
					Else
						h = 1
					End If
				Else
					h = 1
				End If
				If h = 0 Then
					If d.PList(n).CType_Renamed <> 0 Then
						g = 0
					Else
						g = 1
					End If
					If g = 0 Then
						With d.Subject(a)
							For x = 1 To k
								t = .Tmi(x)
								r = .Perm(x)
								For z = x To k
									t = .Tmi(z)
									s = .Perm(z)
									If r = s Then
										For j = 1 To d.NumRepeated
											i = d.Pool(b).Perm(r).PermutationGroups(j)
											With d.Pool(b).ParmR(j).RepeatedGroups(i).VDetails(x, z)
												For u = 1 To 3
													If n = .Parm(u).PListId Then
														For v = 1 To 3
															' DerivativeMatrix(u, v) holds the cell's second
															' derivative with respect to its u-th and v-th
															' parameters; a pair matching several slots adds
															' every match.
															If p = .Parm(v).PListId Then ch(x, z) = ch(x, z) + .DerivativeMatrix(u, v)
														Next v
													End If
												Next u
											End With
											If x <> z Then ch(z, x) = ch(x, z)
										Next j
									End If
								Next z
							Next x
						End With
					End If
				End If
				'Second derivative of the solution for the fixed parameters with respect to RE parms.
				MatrixOps.ComputeSymmetricProduct(1, k, m, d.Pool(b).HyData.V1X, ch, hy.Pmat(n, p).S)
				MatrixOps.ScaleAndAddMatrix(m, m, ConstantTable2.ConstantKeyValue(0), hy.Pmat(n, p).S, d.Pool(b).HyData.Pmat(n, p).S)
				'First derivative of the solution for the fixed parameters with respect to RE parms.
				MatrixOps.MultiplyTransposedLeft(0, k, k, m, d.Pool(b).HyData.V, hy.Pvec(p).DX, di)
				MatrixOps.MultiplyTransposedLeft(1, k, m, m, hy.Pvec(n).DX, di, hy.Pmat(n, p).Q)
				MatrixOps.ScaleAndAddMatrix(m, m, ConstantTable2.ConstantKeyValue(0), hy.Pmat(n, p).Q, d.Pool(b).HyData.Pmat(n, p).Q)
				'Second derivative of the likelihood with respect to RE parms.
				gi = CDbl(MatrixOps.SolveLinearSystem(k, hy.Pvec(n).DV, hy.Pvec(p).DV))
				d.Pool(b).HyData.Pmat(n, p).TrDVDV = d.Pool(b).HyData.Pmat(n, p).TrDVDV + gi
			Next p
		Next n

	End Sub

	''' <summary>
	''' Adds the leading a-by-a block of e.RepeatMatrix into d.PermutationMatrix. With b = 1 only
	''' diagonal cells are added, e.g. a = 2 touches just (1,1) and (2,2). Otherwise the upper
	''' triangle is added and mirrored, so the lower triangle of RepeatMatrix is never read.
	''' </summary>
	Public Sub AccumulateRandomMatrix(ByRef a As Integer, ByRef b As Integer, ByRef d As MixedModelTypes.MxM_PermType, ByRef e As MixedModelTypes.MxM_RpGrpType)
		Dim f As Integer
		Dim h As Integer

		For h = 1 To a
			d.PermutationMatrix(h, h) = d.PermutationMatrix(h, h) + e.RepeatMatrix(h, h)
			If b = 1 Then GoTo SkipOffDiagonal
			For f = h + 1 To a
				d.PermutationMatrix(h, f) = d.PermutationMatrix(h, f) + e.RepeatMatrix(h, f)
				d.PermutationMatrix(f, h) = d.PermutationMatrix(h, f)
			Next f
SkipOffDiagonal:
		Next h

	End Sub

	''' <summary>
	''' Runs the full fit for model a, writing progress notes to the panel b. FormError being
	''' non-empty after any stage that checks it stops the fit early.
	''' </summary>
	Public Sub RunModelFit(ByRef a As MixedModelTypes.MxM_Type, ByRef b As PASS_2025.PanelFrm)
		Dim sLogInfo As String
		Dim grw(0) As MixedModelTypes.MxM_PoolType
		Dim c, d, m, j As Integer
		Dim md As Double
		Dim n As Integer
		Dim i As Integer
		Dim xy As Integer
		grw(0).Subject = New MixedModelTypes.MxM_ViType(3) {}

		'initialize on every run
		m = a.Nr.MaxFSIters + a.Nr.MaxNRIters + 1
		For d = 0 To m
			' Each slot gets its own clone of the empty template, whose Subject array has indices
			' 0 to 3, so no slot shares state with another.
			a.Pool(d) = CType(grw(0).Clone, MixedModelTypes.MxM_PoolType)
		Next d
		' CorrPositive = 1 limits the candidate starting values to the first five; otherwise the
		' same five are followed by four more.
		If a.CorrPositive = 1 Then
			a.StartingValueN = 5
			ReDim a.StartingValues(a.StartingValueN)
			a.StartingValues(1) = ConstantTable2.ConstantKeyValue(58)
			a.StartingValues(2) = ConstantTable2.ConstantKeyValue(47)
			a.StartingValues(3) = ConstantTable2.ConstantKeyValue(157)
			a.StartingValues(4) = ConstantTable2.ConstantKeyValue(11)
			a.StartingValues(5) = ConstantTable2.ConstantKeyValue(89)
		Else
			a.StartingValueN = 9
			ReDim a.StartingValues(a.StartingValueN)
			a.StartingValues(1) = ConstantTable2.ConstantKeyValue(58)
			a.StartingValues(2) = ConstantTable2.ConstantKeyValue(47)
			a.StartingValues(3) = ConstantTable2.ConstantKeyValue(157)
			a.StartingValues(4) = ConstantTable2.ConstantKeyValue(11)
			a.StartingValues(5) = ConstantTable2.ConstantKeyValue(89)
			a.StartingValues(6) = ConstantTable2.ConstantKeyValue(411)
			a.StartingValues(7) = ConstantTable2.ConstantKeyValue(414)
			a.StartingValues(8) = ConstantTable2.ConstantKeyValue(413)
			a.StartingValues(9) = ConstantTable2.ConstantKeyValue(412)
		End If

		' Model preparation and the parameter index must exist before any starting values are set
		' or group matrices built.
		TermTestBuilder.PrepareModelFit(a)
		MixedModelCalc.BuildParameterIndex(a)
		j = 0

		' A positive VarNo means starting values come from file, so stage 0 runs first and no
		' candidate search is done.
		If a.SolInVar.Var.VarNo > 0 Then
			'starting values read from file
			a.InFlag = 1
			c = 0
			SearchSteps.RunEstimationStage(c, j, a, b)
			'set kernels and estimate starting values using EM algorithm
			MatrixHelpers.SetStartingValues(j, a, b)
			MixedModelCalc.BuildGroupMatrices(j, a)
			'after stage 1, find starting value in the permutation sequence.
			c = 2
			MatrixHelpers.ComputeLikelihoodDerivatives(j, c, a, b)
			If Len(a.FormError) > 0 Then
				Exit Sub
			End If
		Else
			'starting values are blank. Estimated using EM algorithm
			a.InFlag = 0

			' BestLike, LastLike and md start from the same constant. md then tracks the largest
			' Pool(0).Likelihood seen, and n records which candidate produced it; ties keep the
			' earlier one.
			a.Nr.BestLike = ConstantTable2.ConstantKeyValue(9)
			a.Nr.LastLike = ConstantTable2.ConstantKeyValue(9)
			md = ConstantTable2.ConstantKeyValue(9)
			'determine starting values using EM algorithm
			n = 1
			For a.StartingValueTry = 1 To a.StartingValueN
				MatrixHelpers.SetStartingValues(j, a, b)
				If md < a.Pool(0).Likelihood Then
					n = a.StartingValueTry
					md = a.Pool(0).Likelihood
				End If
			Next
			' Slot 0 holds the result of the last candidate tried, so the best one is rerun unless
			' it was that last candidate.
			If n < a.StartingValueN Then
				a.StartingValueTry = n
				MatrixHelpers.SetStartingValues(j, a, b)
			End If
			'after stage 1, find starting value in the permutation sequence
			MixedModelCalc.BuildGroupMatrices(j, a)
			' Derivatives are taken in mode 0 and a mode 0 search is run. Group matrices are then
			' rebuilt, HyData is snapshotted into a.Hy, and derivatives are recomputed in mode 1.
			xy = 0
			MatrixHelpers.ComputeLikelihoodDerivatives(j, xy, a, b)
			xy = 0
			SearchSteps.RunLikelihoodSearch(j, xy, a, b)
			MixedModelCalc.BuildGroupMatrices(j, a)
			a.Hy = CType(a.Pool(j).HyData.Clone, MixedModelTypes.MxM_SData2Type)
			xy = 1
			MatrixHelpers.ComputeLikelihoodDerivatives(j, xy, a, b)

		End If

		' The starting slot j is recorded as the best so far before any iteration runs.
		a.Nr.BestLike = a.Pool(j).Likelihood
		a.Nr.LastLike = a.Nr.BestLike
		a.Nr.BestInd = j

		'method of scoring
		If a.SolutionType > 1 Then
			' Mode 1 search iterations: each starts from a clone of the previous slot. The loop
			' stops early once ConvHRel falls below MinObj, and the converging iteration exits
			' before its note is written.
			For i = 1 To a.Nr.MaxFSIters
				WindowHelpers.HighlightSelectionRed()
				a.Nr.iter = i
				a.Nr.NumFSIters = i
				j = j + 1
				a.Pool(j) = CType(a.Pool(j - 1).Clone, MixedModelTypes.MxM_PoolType)
				xy = 1
				SearchSteps.RunLikelihoodSearch(j, xy, a, b)
				If Len(a.FormError) > 0 Then Exit Sub
				a.LastObj = a.Nr.LastLike
				sLogInfo = ""
				sLogInfo = sLogInfo & "After Iteration " & CStr(a.Nr.Likelihood) & vbCrLf
				sLogInfo = "PANEL " & CStr(a.SimNo) & vbCrLf & " Common Factor Simulation Summary " & " Iteration: " & CStr(i) & vbCrLf
				sLogInfo = sLogInfo & vbCrLf
				sLogInfo = sLogInfo & "Best Likelihood: " & CStr(a.Nr.BestLike) & vbCrLf
				sLogInfo = sLogInfo & vbCrLf
				If a.Pool(j).HyData.ConvHRel < a.DE.MinObj Then Exit For
				RichTextFormatter.InsertTaggedText(b.RichTextBox_Notes, sLogInfo)
				sLogInfo = sLogInfo & "LastLike: " & CStr(a.Nr.LastLike) & vbCrLf
				sLogInfo = sLogInfo & vbCrLf & "Scaled BestLike = " & CStr(ConstantTable2.ConstantKeyValue(48) * a.Nr.BestLike)
			Next i
		End If
		'tried BFGS method
		If a.SolutionType > 2 Then
			' Mode 2 search iterations continue from the last slot used above with the same
			' cloning and stopping rule. Here the note is written before the convergence check.
			For i = 1 To a.Nr.MaxNRIters
				WindowHelpers.HighlightSelectionRed()
				a.Nr.iter = i
				a.Nr.NumNRIters = i
				j = j + 1
				a.Pool(j) = CType(a.Pool(j - 1).Clone, MixedModelTypes.MxM_PoolType)
				xy = 2
				SearchSteps.RunLikelihoodSearch(j, xy, a, b)
				If Len(a.FormError) > 0 Then Exit Sub
				a.LastObj = a.Nr.LastLike

				sLogInfo = "PANEL " & CStr(a.SimNo) & vbCrLf & " Common Factor Simulation Summary " & " Iteration: " & CStr(i) & vbCrLf
				sLogInfo = sLogInfo & vbCrLf
				sLogInfo = sLogInfo & "After Iteration " & CStr(a.Nr.Likelihood) & vbCrLf
				sLogInfo = sLogInfo & "LastLike: " & CStr(a.Nr.LastLike) & vbCrLf
				sLogInfo = sLogInfo & "Best Likelihood: " & CStr(a.Nr.BestLike) & vbCrLf
				sLogInfo = sLogInfo & vbCrLf
				sLogInfo = sLogInfo & vbCrLf & "Scaled BestLike = " & CStr(ConstantTable2.ConstantKeyValue(48) * a.Nr.BestLike)
				RichTextFormatter.InsertTaggedText(b.RichTextBox_Notes, sLogInfo)
				sLogInfo = ""
				If a.Pool(j).HyData.ConvHRel < a.DE.MinObj Then Exit For
			Next i
		End If
		' The slot at BestInd is copied into PoolBest and then into slot 0, overwriting slot 0's
		' earlier contents before the closing estimation stages.
		a.PoolBest = CType(a.Pool(a.Nr.BestInd).Clone, MixedModelTypes.MxM_PoolType)
		a.Pool(0) = CType(a.PoolBest.Clone, MixedModelTypes.MxM_PoolType)

		'compute estimators for best or problem starting values
		If a.InFlag = 0 Then
			' Stage 1 runs only when starting values were estimated rather than read from file;
			' stage 2 runs in both cases.
			c = 1
			xy = 0
			SearchSteps.RunEstimationStage(c, xy, a, b)
		End If

		c = 2
		xy = 0
		SearchSteps.RunEstimationStage(c, xy, a, b)

	End Sub

	''' <summary>
	''' Fills b.F and b.Lambda for the contrast rows in b.L.X, using slot d's estimates and HyData.
	''' h is the number of parameter entries in Pvec, Pmat and W, and a below 2 triggers the
	''' estimability check. With no rows it exits before setting Active.
	''' </summary>
	Public Sub ComputeLinearTest(ByRef a As Integer, ByRef b As LinearModelTypes.LinTestType, ByRef d As MixedModelTypes.MxM_PoolType, ByRef e As MixedModelTypes.MxM_HatType, ByRef f As Double, ByRef h As Integer)
		Dim n, m, r, y, z, p, s, q As Double
		Dim a1, a2, bv, gv, dv, c1, c2, c3, e1, v2, rh As Double
		Dim i, k, u, v, c As Integer
		Dim ai(,) As Double
		Dim bh(,) As Double
		Dim ch(,) As Double
		Dim dc(,) As Double
		Dim di(,) As Double
		Dim mg(b.L.Nrows) As Double

		ReDim ch(b.L.Nrows, b.L.Nrows)
		ReDim bh(b.L.Nrows, b.L.Nrows)
		ReDim ai(b.L.Nrows, b.L.Nrows)
		ReDim dc(b.L.Nrows, b.L.Nrows)
		If b.L.Nrows <= 0 Then Exit Sub

		'transform X and Y such that coefficient vector is non-singular and all params estimable
		With b.L
			' DecomposeLU returns the rank of the contrast matrix. A rank of 0 skips all the
			' computation below, leaving NumDF = 0 and the F value and probability set to a
			' constant.
			.Rank = MatrixOps.DecomposeLU(1, .Nrows, .NCols, .X)
		End With

		If b.L.Rank > 0 Then

			If a < 2 Then MatrixHelpers.FindEstimableParameters(b.L, e)

			' When the contrast is not estimable, every output field receives the same constant
			' and the test is still marked active.
			If b.L.Estimable(0) = 0 Then
				With b
					.F.DenDF = ConstantTable2.ConstantKeyValue(9)
					.F.NumDF = ConstantTable2.ConstantKeyValue(9)
					.F.ProbLevel = ConstantTable2.ConstantKeyValue(9)
					.F.Value = ConstantTable2.ConstantKeyValue(9)
					.Ls.Mean = ConstantTable2.ConstantKeyValue(9)
					.Ls.LCL = ConstantTable2.ConstantKeyValue(9)
					.Ls.UCL = ConstantTable2.ConstantKeyValue(9)
					.Ls.SE = ConstantTable2.ConstantKeyValue(9)
					.Ls.T = ConstantTable2.ConstantKeyValue(9)
					.Ls.ProbLevel = ConstantTable2.ConstantKeyValue(9)
					.Active = 1
				End With
				Exit Sub
			End If

			' ch(i, k) sums L(i,u)·L(k,v)·XvX1(u,v) over all column pairs, and ai does the same
			' with CStar; both are Nrows by Nrows and symmetric by construction.
			For i = 1 To b.L.Nrows
				WindowHelpers.HighlightSelectionRed()
				For k = 1 To b.L.Nrows
					r = ConstantTable2.ConstantKeyValue(5)
					n = ConstantTable2.ConstantKeyValue(5)
					For u = 1 To b.L.NCols
						m = b.L.X(i, u)
						If m <> ConstantTable2.ConstantKeyValue(5) Then
							For v = 1 To b.L.NCols
								p = b.L.X(k, v)
								If p <> ConstantTable2.ConstantKeyValue(5) Then
									r = r + m * p * d.XvX1(u, v)
									n = n + m * p * d.HyData.CStar(u, v)
								End If
							Next v
						End If
					Next u
					ch(i, k) = r
					ai(i, k) = n
				Next k
			Next i

			' bh is produced from ch and dc from ai; the second call overwrites the q and c
			' outputs of the first.
			MatrixOps.FactorizeCholesky(0, ch, bh, b.L.Nrows, q, c, f)
			MatrixOps.FactorizeCholesky(0, ai, dc, b.L.Nrows, q, c, f)

			' mg(i) is contrast row i applied to BetaValues; mg(0) collects their sum and becomes
			' their mean, reported as LBMean.
			For i = 1 To b.L.Nrows
				r = ConstantTable2.ConstantKeyValue(5)
				For u = 1 To b.L.NCols
					r = r + b.L.X(i, u) * d.BetaValues(u)
				Next u
				mg(i) = r
				mg(0) = mg(0) + r
			Next i

			If b.L.Nrows > 0 Then
				mg(0) = mg(0) / b.L.Nrows
			End If

			' z is the quadratic form of mg with dc and feeds the F value; s is the same form with
			' bh.
			z = ConstantTable2.ConstantKeyValue(5)
			s = ConstantTable2.ConstantKeyValue(5)

			For u = 1 To b.L.Nrows
				m = mg(u)
				If m <> ConstantTable2.ConstantKeyValue(5) Then
					For v = 1 To b.L.Nrows
						z = z + m * mg(v) * dc(u, v)
						s = s + m * mg(v) * bh(u, v)
					Next v
				End If
			Next u

			' di, built from L and bh, is combined with each parameter's CPC to give TCPC and its
			' trace.
			MatrixOps.ComputeSymmetricProduct(1, b.L.Nrows, b.L.NCols, b.L.X, bh, di)

			For k = 1 To h
				MatrixOps.MultiplyTransposedLeft(0, b.L.NCols, b.L.NCols, b.L.NCols, di, d.HyData.Pvec(k).CPC, d.HyData.Pvec(k).TCPC)
				d.HyData.Pvec(k).TrTCPC = CDbl(MatrixOps.ComputeTrace(b.L.NCols, d.HyData.Pvec(k).TCPC))
			Next k

			' TrTCPC2 is computed only for u ≥ k and mirrored, since the pair value is symmetric.
			For k = 1 To h
				For u = k To h
					y = CDbl(MatrixOps.SolveLinearSystem(b.L.NCols, d.HyData.Pvec(k).TCPC, d.HyData.Pvec(u).TCPC))
					d.HyData.Pmat(k, u).TrTCPC2 = y
					If (k <> u) Then
						d.HyData.Pmat(u, k).TrTCPC2 = d.HyData.Pmat(k, u).TrTCPC2
					End If
				Next u
			Next k
			' a1 weights products of single traces by W, and a2 weights the pair traces; every
			' later quantity depends only on these two sums and the rank.
			a1 = ConstantTable2.ConstantKeyValue(5)
			a2 = ConstantTable2.ConstantKeyValue(5)
			For k = 1 To h
				For u = 1 To h
					a1 = a1 + d.HyData.W(k, u) * d.HyData.Pvec(k).TrTCPC * d.HyData.Pvec(u).TrTCPC
					a2 = a2 + d.HyData.W(k, u) * d.HyData.Pmat(k, u).TrTCPC2
				Next u
			Next k
			bv = (a1 + ConstantTable2.ConstantKeyValue(14) * a2) / (ConstantTable2.ConstantKeyValue(8) * b.L.Rank)
			gv = (b.L.Rank + ConstantTable2.ConstantKeyValue(8)) * a2
			' Each division below is guarded. When its divisor equals the comparison constant, a
			' fixed fallback is used instead, so no step divides by that value.
			If gv <> ConstantTable2.ConstantKeyValue(5) Then
				gv = ((b.L.Rank + ConstantTable2.ConstantKeyValue(0)) * a1 - (b.L.Rank + ConstantTable2.ConstantKeyValue(50)) * a2) / gv
			End If
			dv = ConstantTable2.ConstantKeyValue(51) * b.L.Rank + ConstantTable2.ConstantKeyValue(8) * (ConstantTable2.ConstantKeyValue(0) - gv)
			If dv <> ConstantTable2.ConstantKeyValue(5) Then
				c1 = gv / dv
				c2 = (b.L.Rank - gv) / dv
				c3 = (b.L.Rank - gv + ConstantTable2.ConstantKeyValue(8)) / dv
			Else
				c1 = ConstantTable2.ConstantKeyValue(5)
				c2 = ConstantTable2.ConstantKeyValue(5)
				c3 = ConstantTable2.ConstantKeyValue(5)
			End If
			e1 = ConstantTable2.ConstantKeyValue(5)
			If b.L.Rank > ConstantTable2.ConstantKeyValue(5) Then
				e1 = ConstantTable2.ConstantKeyValue(0) - a2 / b.L.Rank
				If e1 <> ConstantTable2.ConstantKeyValue(5) Then
					e1 = ConstantTable2.ConstantKeyValue(0) / e1
				End If
			End If
			v2 = ConstantTable2.ConstantKeyValue(0) - c2 * bv
			v2 = v2 * v2 * (ConstantTable2.ConstantKeyValue(0) - c3 * bv)
			If v2 <> ConstantTable2.ConstantKeyValue(5) Then
				v2 = ConstantTable2.ConstantKeyValue(8) / b.L.Rank * ((ConstantTable2.ConstantKeyValue(0) + c1 * bv) / v2)
			Else
				v2 = ConstantTable2.ConstantKeyValue(5)
			End If
			If e1 * e1 <> ConstantTable2.ConstantKeyValue(5) Then
				rh = v2 / (ConstantTable2.ConstantKeyValue(8) * e1 * e1)
			Else
				rh = ConstantTable2.ConstantKeyValue(5)
			End If
			b.F.DenDF = rh * b.L.Rank - ConstantTable2.ConstantKeyValue(0)
			If b.F.DenDF <> ConstantTable2.ConstantKeyValue(5) Then
				b.F.DenDF = ConstantTable2.ConstantKeyValue(50) + (b.L.Rank + ConstantTable2.ConstantKeyValue(8)) / b.F.DenDF
			Else
				b.F.DenDF = ConstantTable2.ConstantKeyValue(50)
			End If
			b.Lambda = e1 * (b.F.DenDF - ConstantTable2.ConstantKeyValue(8))
			If b.Lambda <> ConstantTable2.ConstantKeyValue(5) Then
				b.Lambda = b.F.DenDF / b.Lambda
			Else
				b.Lambda = ConstantTable2.ConstantKeyValue(5)
			End If
		End If

		' The numerator degrees of freedom equal the rank. The F value scales z by Lambda and
		' divides by the rank, and the probability is the upper tail of the F distribution at
		' NumDF and DenDF.
		b.F.NumDF = b.L.Rank
		If b.L.Rank > 0 Then
			b.F.Value = b.Lambda * z / b.L.Rank
			b.F.LBMean = mg(0)
			b.F.ProbLevel = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.FDistributionCdf(b.F.Value, b.F.NumDF, b.F.DenDF)
		Else
			b.F.Value = ConstantTable2.ConstantKeyValue(9)
			b.F.ProbLevel = ConstantTable2.ConstantKeyValue(9)
		End If

		With b
			.Active = 1
		End With

	End Sub
End Module
