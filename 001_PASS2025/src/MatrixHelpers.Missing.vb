Partial Module MatrixHelpers

	''' <summary>
	''' Starts the hypothesis matrices of one term test: C gets one contrast block per variable of
	''' the hypothesis table H, each a single row that averages over the variable's levels (1 / levels
	''' in every column). BuildTermTest then replaces the blocks of the term's own class variables by
	''' their contrasts. L starts empty.
	''' </summary>
	Sub InitializeTestMatrices(ByRef Test As LinearModelTypes.LinTestType, ByRef H As LinearModelTypes.HypoTestType, ByRef Vars() As PassStructures.FactorType)
		Dim k As Integer, j As Integer, levels As Integer
		Test.C.NumVars = H.NumMuCols
		ReDim Test.C.Details(H.NumMuCols)
		For k = 1 To H.NumMuCols
			levels = Vars(H.VarId(k)).NumLevels
			If levels < 1 Then levels = 1
			With Test.C.Details(k)
				.Nrows = 1
				.NCols = levels
				ReDim .X(1, levels)
				For j = 1 To levels
					.X(1, j) = 1.0 / levels
				Next j
			End With
		Next k
		Test.L.Nrows = 0
		Test.L.NCols = 0
	End Sub

	''' <summary>
	''' Starting values for try StartingValueTry into pool j: every variance parameter (DiagType other
	''' than 1) is StartingValues(try) times the pooled variance of the responses, every correlation or
	''' covariance parameter 0. The likelihood of these values is left in Pool(j) (FindLike).
	''' </summary>
	Sub SetStartingValues(ByRef j As Integer, ByRef Model As MixedModelTypes.MxM_Type, ByRef Panel As PASS_2025.PanelFrm)
		Dim total As Double = 0.0, squares As Double = 0.0, count As Integer = 0
		Dim s As Integer, i As Integer
		For s = 1 To Model.NumSubjects
			With Model.S(s)
				For i = 1 To .ObservationCount
					total += .Responses(i)
					squares += .Responses(i) * .Responses(i)
					count += 1
				Next i
			End With
		Next s
		Dim variance As Double = 1.0
		If count > 1 Then variance = (squares - total * total / count) / (count - 1)
		If variance <= 0.0 Then variance = 1.0
		Dim factor As Double = 1.0
		If Model.StartingValues IsNot Nothing AndAlso Model.StartingValueTry >= 1 AndAlso Model.StartingValueTry <= Model.StartingValues.GetUpperBound(0) Then
			factor = Model.StartingValues(Model.StartingValueTry)
		End If
		Dim values(Model.NumPlist) As Double
		For i = 1 To Model.NumPlist
			If Model.PList(i).DiagType = 1 Then values(i) = 0.0 Else values(i) = factor * variance
		Next i
		TermTestBuilder.FindLike(j, Model, values)
	End Sub

	''' <summary>
	''' Derivatives of the log-likelihood of pool j in the covariance parameters, by central
	''' differences: HyData.Gradient and HyData.Hessian, and Vc, the inverse Hessian that
	''' RunLikelihoodSearch multiplies the gradient by. When the Hessian is not negative definite,
	''' HessianSing is 1 and Vc is minus the identity, so the step follows the gradient. The pool is
	''' evaluated again at the unchanged parameters at the end. Mode 1 also copies the derivatives
	''' to Model.Hy; mode 2 (values read from a file) reports unusable values in FormError.
	''' </summary>
	Sub ComputeLikelihoodDerivatives(ByRef j As Integer, ByRef mode As Integer, ByRef Model As MixedModelTypes.MxM_Type, ByRef Panel As PASS_2025.PanelFrm)
		Dim n As Integer = Model.NumPlist
		Dim center(n) As Double, trial(n) As Double, steps(n) As Double
		Dim i As Integer, k As Integer
		For i = 1 To n
			center(i) = Model.PList(i).Value
			steps(i) = 0.0001 * Math.Max(1.0, Math.Abs(center(i)))
		Next i
		TermTestBuilder.FindLike(j, Model, center)
		Dim baseLike As Double = Model.Pool(j).Likelihood
		If mode = 2 AndAlso (Model.Pool(j).LikeTrouble <> 0 Or Model.Pool(j).GOkay = 0) Then
			Model.FormError = "Starting values give no valid likelihood."
			Exit Sub
		End If
		Dim gradient(n) As Double, hessian(n, n) As Double
		For i = 1 To n
			Array.Copy(center, trial, n + 1)
			trial(i) = center(i) + steps(i)
			TermTestBuilder.FindLike(j, Model, trial)
			Dim up As Double = Model.Pool(j).Likelihood
			trial(i) = center(i) - steps(i)
			TermTestBuilder.FindLike(j, Model, trial)
			Dim down As Double = Model.Pool(j).Likelihood
			gradient(i) = (up - down) / (2.0 * steps(i))
			hessian(i, i) = (up - 2.0 * baseLike + down) / (steps(i) * steps(i))
			For k = 1 To i - 1
				Dim pp As Double, pm As Double, mp As Double, mm As Double
				Array.Copy(center, trial, n + 1)
				trial(i) = center(i) + steps(i) : trial(k) = center(k) + steps(k)
				TermTestBuilder.FindLike(j, Model, trial) : pp = Model.Pool(j).Likelihood
				trial(k) = center(k) - steps(k)
				TermTestBuilder.FindLike(j, Model, trial) : pm = Model.Pool(j).Likelihood
				trial(i) = center(i) - steps(i)
				TermTestBuilder.FindLike(j, Model, trial) : mm = Model.Pool(j).Likelihood
				trial(k) = center(k) + steps(k)
				TermTestBuilder.FindLike(j, Model, trial) : mp = Model.Pool(j).Likelihood
				hessian(i, k) = (pp - pm - mp + mm) / (4.0 * steps(i) * steps(k))
				hessian(k, i) = hessian(i, k)
			Next k
		Next i
		TermTestBuilder.FindLike(j, Model, center)

		Dim negative(n, n) As Double
		For i = 1 To n
			For k = 1 To n
				negative(i, k) = -hessian(i, k)
			Next k
		Next i
		Dim inverse(,) As Double = InvertMatrix(n, negative)
		With Model.Pool(j).HyData
			.Gradient = gradient
			.Hessian = hessian
			ReDim .Vc(n, n)
			If inverse Is Nothing OrElse Not MatrixOps.IsPositiveDefinite(n, negative) Then
				.HessianSing = 1
				For i = 1 To n
					.Vc(i, i) = -1.0
				Next i
			Else
				.HessianSing = 0
				For i = 1 To n
					For k = 1 To n
						.Vc(i, k) = -inverse(i, k)
					Next k
				Next i
			End If
		End With
		If mode = 1 Then Model.Hy = CType(Model.Pool(j).HyData.Clone, MixedModelTypes.MxM_SData2Type)
	End Sub

	''' <summary>
	''' Keeps the parameters of pool ThisPtr in range after a Newton-Raphson step: variances (DiagType
	''' other than 1) at least 1E-8, correlations strictly inside -1 .. 1. The derivatives are then
	''' refreshed for the next step (ComputeLikelihoodDerivatives with the same action).
	''' </summary>
	Sub CheckRangeNR(ByRef ThisPtr As Integer, ByRef Action As Integer, ByRef MxModel As MixedModelTypes.MxM_Type, ByRef Pnl As PASS_2025.PanelFrm)
		Dim i As Integer
		For i = 1 To MxModel.NumPlist
			With MxModel.PList(i)
				If .DiagType = 1 Then
					If .Value > 0.9999 Then .Value = 0.9999
					If .Value < -0.9999 Then .Value = -0.9999
				ElseIf .Value < 0.00000001 Then
					.Value = 0.00000001
				End If
			End With
		Next i
		ComputeLikelihoodDerivatives(ThisPtr, Action, MxModel, Pnl)
	End Sub

	''' <summary>Gauss-Jordan inverse of a(1..n, 1..n), or Nothing when it is singular.</summary>
	Private Function InvertMatrix(ByVal n As Integer, ByVal a(,) As Double) As Double(,)
		Dim work(n, 2 * n) As Double
		Dim i As Integer, j As Integer, k As Integer
		For i = 1 To n
			For j = 1 To n
				work(i, j) = a(i, j)
			Next j
			work(i, n + i) = 1.0
		Next i
		For j = 1 To n
			Dim pivot As Integer = j
			For i = j + 1 To n
				If Math.Abs(work(i, j)) > Math.Abs(work(pivot, j)) Then pivot = i
			Next i
			If Math.Abs(work(pivot, j)) < 1.0E-300 Then Return Nothing
			If pivot <> j Then
				For k = 1 To 2 * n
					Dim swap As Double = work(j, k) : work(j, k) = work(pivot, k) : work(pivot, k) = swap
				Next k
			End If
			Dim scale As Double = work(j, j)
			For k = 1 To 2 * n
				work(j, k) /= scale
			Next k
			For i = 1 To n
				If i <> j AndAlso work(i, j) <> 0.0 Then
					Dim factor As Double = work(i, j)
					For k = 1 To 2 * n
						work(i, k) -= factor * work(j, k)
					Next k
				End If
			Next i
		Next j
		Dim result(n, n) As Double
		For i = 1 To n
			For j = 1 To n
				result(i, j) = work(i, n + j)
			Next j
		Next i
		Return result
	End Function

End Module
