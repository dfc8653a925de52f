' Decides whether a sigma multiplier meets the power requirement for every term the block tests.
' result is set to ConstantHashValue(1) if all tested terms pass and to ConstantHashValue(0) at
' the first one that fails. The error degrees of freedom and a cell-count scale both grow with
' sigma, and each tested term uses them in a noncentral F check.
#Region "CUSUM_FP"
Module PassRoundSearch

	Public Sub SearchPassRoundSigma(ByVal sigma As Double, ByVal block As PowerTypes.PassRndBlkType, ByRef result As Integer)

		Dim errorDf As Double
		Dim scale As Double
		Dim probability As Double
		Dim firstTerm As Integer
		Dim lastTerm As Integer
		Dim term As Integer
		Dim index As Integer
		Dim termDf As Double
		Dim noncentrality As Double
		Dim critical As Double

		' Each term flagged in block.Model removes its own Dfs from the scaled cell count, leaving
		' the error degrees of freedom.
		errorDf = (block.NumCells - ConstantTable2.ConstantHashValue(1)) * sigma

		For term = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(12)
			If block.Model(term) = ConstantTable2.ConstantHashValue(1) Then errorDf = errorDf - block.Dfs(term)
		Next

		scale = sigma
		If block.Model(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantHashValue(1) Then scale = scale * block.Levels(ConstantTable2.ConstantHashValue(1))
		If block.Model(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantHashValue(1) Then scale = scale * block.Levels(ConstantTable2.ConstantHashValue(2))
		result = ConstantTable2.ConstantHashValue(1)
		probability = ConstantTable2.ConstantKeyValue(0) - block.AlphaIn

		If block.SearchTerm = 0 Then
			firstTerm = ConstantTable2.ConstantHashValue(1)
			lastTerm = ConstantTable2.ConstantHashValue(12)
		Else
			firstTerm = block.SearchTerm
			lastTerm = block.SearchTerm
		End If

		For index = firstTerm To lastTerm

			If block.Model(index) = ConstantTable2.ConstantHashValue(1) Then
				termDf = block.Dfs(index)
				' Example: scale 20, SigmaM 3 and Sigma 2 evaluate left to right as 20*3/2*3/2 =
				' 45, which is scale times the squared ratio.
				noncentrality = scale * block.SigmaM(index) / block.Sigma * block.SigmaM(index) / block.Sigma
				critical = ApproximationMath.FDistributionQuantile(probability, termDf, errorDf)

				' A CDF above BetaIn at the critical value fails the term and ends the search.
				' Terms outside the model are skipped and never cause a failure.
				If ApproximationMath.NoncentralFCdf(critical, termDf, errorDf, noncentrality) > block.BetaIn Then
					result = ConstantTable2.ConstantHashValue(0)
					Return
				End If

			End If
		Next

	End Sub

End Module
#End Region
