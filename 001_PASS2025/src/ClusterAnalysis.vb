''' <summary>
''' Shared numeric and labelling routines for a linear-model program, all working on arrays passed
''' ByRef and mostly indexed from 1. ComputeClusterDistances pools several groups, ranks the pooled
''' values and turns mean-rank differences into a symmetric group-by-group distance matrix.
''' BuildContrastMatrices fills each categorical variable's Contrast matrix according to its C_Type,
''' and uses ComputeProjectionFactors for the type-2 rows. BuildExpressionLabels calls
''' BuildVariableLabels for each term; that call sets Vars().CatVarIdUsed flags, which
''' BuildExpressionLabels then collects into model.CatVarIdUsed, so the two must run in that order.
''' ComputeDerivativeTerm calls ComputeWeightFunction twice, once with useVariance 0 and once with
''' 1, and combines the two weights into a tail value.
''' </summary>
Module ClusterAnalysis
	''' <summary>
	''' Produces distances(i, k) as the absolute difference of the two groups' mean ranks, divided
	''' by a spread term built from the pooled size, the tie correction and both group sizes. When
	''' compareWithFirst is nonzero, only pairs that involve group 1 are filled.
	''' </summary>
	Public Sub ComputeClusterDistances(ByRef compareWithFirst As Integer, ByRef groupCount As Integer, ByRef data(,) As Double, ByRef groupSizes() As Double, ByRef distances(,) As Double)
		Dim tieCount As Integer
		Dim rankSum As Double
		Dim denominator As Double
		Dim sortedIndex, k, group, position, total As Integer
		' Slot 0 accumulates the pooled total across all groups, and slots 1..groupCount hold the
		' per-group sizes rounded by CInt.
		Dim counts(groupCount) As Integer
		Dim ranks() As Double
		Dim totalCubed, tieSum As Double
		Dim meanRanks(), rankTotals() As Double
		Dim member As Integer
		Dim values() As Double
		Dim order(), groupOf() As Integer
		Dim previous As Double

		For group = 1 To groupCount
			counts(group) = CInt(groupSizes(group))
			counts(0) = CInt(counts(0) + groupSizes(group))
		Next
		MatrixOps.ApplyRowSort(groupCount, counts, data)
		ReDim values(counts(0))
		ReDim order(counts(0))
		ReDim groupOf(counts(0))
		total = 0
		' Flattens the groups into 1-based pooled arrays. order starts as the identity, and
		' groupOf records each value's source group so that ranks can be summed back per group
		' later.
		For group = 1 To groupCount
			For member = 1 To counts(group)
				total = total + 1
				values(total) = data(group, member)
				order(total) = total
				groupOf(total) = group
			Next
		Next
		' The loop below reads order(position) as the index of the position-th value in sorted
		' order.
		GradientSorter.SortIndex(total, values, order)
		ReDim ranks(total)
		' Offsets the seed by a table constant. With a nonzero offset, the first sorted value
		' opens a new run instead of joining a phantom one.
		previous = values(order(1)) - ConstantTable2.ConstantKeyValue(0)

		tieSum = ConstantTable2.ConstantKeyValue(5)
		' Each value first gets its position as its rank, and consecutive equal values form a run
		' whose positions are summed. When a run of more than one closes, every member gets the
		' mean position. For example, sorted values 3, 5, 5, 8 give ranks 1, 2.5, 2.5, 4.
		For position = 1 To total
			sortedIndex = order(position)
			ranks(sortedIndex) = position
			If values(sortedIndex) = previous Then
				tieCount = tieCount + 1
				rankSum = rankSum + position
				' A run still open at the last position never reaches the Else branch, so it is
				' closed here. k starts at 0 because the current element belongs to the run.
				If position = total Then
					If tieCount > 1 Then
						rankSum = rankSum / tieCount
						For k = 0 To tieCount - 1
							ranks(order(position - k)) = rankSum
						Next
						' Only runs longer than one contribute tieCount*(tieCount² − constant) to
						' tieSum.
						tieSum = tieSum + tieCount * (tieCount * tieCount - ConstantTable2.ConstantKeyValue(0))
					End If
				End If
			Else
				' The current value differs from the previous one, so the run ends at position −
				' 1, and k runs 1..tieCount to skip the current element.
				If tieCount > 1 Then
					rankSum = rankSum / tieCount
					For k = 1 To tieCount
						ranks(order(position - k)) = rankSum
					Next
					tieSum = tieSum + tieCount * (tieCount * tieCount - ConstantTable2.ConstantKeyValue(0))
				End If
				' Starts a new run containing just this element, with its position as the running
				' sum.
				tieCount = 1
				previous = values(sortedIndex)
				rankSum = position
			End If
		Next

		ReDim rankTotals(groupCount)
		ReDim meanRanks(groupCount)
		' totalCubed applies the same pattern as the per-run tie terms, but to the pooled size.
		totalCubed = total * (total * total - ConstantTable2.ConstantKeyValue(0))
		denominator = ConstantTable2.ConstantKeyValue(138) * (total - ConstantTable2.ConstantKeyValue(0))

		For position = 1 To total
			rankTotals(groupOf(position)) = rankTotals(groupOf(position)) + ranks(position)
		Next
		' Groups whose size does not exceed the table threshold keep the default mean rank of
		' zero, and this also avoids dividing by a zero size.
		For group = 1 To groupCount
			If groupSizes(group) > ConstantTable2.ConstantKeyValue(5) Then
				meanRanks(group) = rankTotals(group) / groupSizes(group)
			End If
		Next
		' ReDim zeroes the matrix, so the diagonal stays zero, and each computed entry is mirrored
		' to keep the matrix symmetric.
		ReDim distances(groupCount, groupCount)
		If compareWithFirst = 0 Then
			For group = 1 To groupCount - 1
				For k = group + 1 To groupCount
					distances(group, k) = Math.Abs(meanRanks(group) - meanRanks(k))

					distances(group, k) = distances(group, k) / Math.Sqrt((totalCubed - tieSum) * (ConstantTable2.ConstantKeyValue(0) / groupSizes(group) + ConstantTable2.ConstantKeyValue(0) / groupSizes(k)) / denominator)
					distances(k, group) = distances(group, k)
				Next
			Next
		Else
			' Only row 1 is compared with the other groups. Entries between two groups that are
			' both other than 1 remain zero.
			For group = 1 To 1
				For k = group + 1 To groupCount
					distances(group, k) = Math.Abs(meanRanks(group) - meanRanks(k))

					distances(group, k) = distances(group, k) / Math.Sqrt((totalCubed - tieSum) * (ConstantTable2.ConstantKeyValue(0) / groupSizes(group) + ConstantTable2.ConstantKeyValue(0) / groupSizes(k)) / denominator)
					distances(k, group) = distances(group, k)
				Next
			Next
		End If
	End Sub

	''' <summary>
	''' Fills factors(0..maxDegree, 1..levelCount) with rows built from values by a three-term
	''' recurrence. Row 0 is a scaled constant row, row 1 is the centred values scaled to its norm,
	''' and each later row comes from the row before it and the one before that. maxDegree is capped
	''' at levelCount − 1; rows above it stay zero from the ReDim. For example, levelCount 3 with
	''' polynomialCount 5 builds rows 0 to 2 only.
	''' </summary>
	Public Sub ComputeProjectionFactors(ByRef levelCount As Integer, ByRef polynomialCount As Integer, ByRef levelWeights() As Integer, ByRef values() As Double, ByRef factors(,) As Double)

		Dim product As Double
		Dim level As Integer
		Dim mean, weightSum As Double
		Dim weighted() As Double
		Dim weights() As Integer
		Dim degree, nextDegree, prevDegree As Integer
		Dim beta, alpha, weightNorm, norm As Double
		Dim maxDegree As Integer = polynomialCount
		If polynomialCount > levelCount - 1 Then maxDegree = levelCount - 1
		Dim work(polynomialCount, levelCount) As Double

		ReDim weighted(levelCount)
		weightSum = ConstantTable2.ConstantKeyValue(5)
		ReDim factors(polynomialCount, levelCount)
		mean = ConstantTable2.ConstantKeyValue(5)
		ReDim weights(levelCount)
		' Every level is weighted 1 here, so mean is the plain average of values(1..levelCount).
		For level = 1 To levelCount
			weights(level) = 1
			mean = mean + values(level) * weights(level)
			weightSum = weightSum + weights(level)
		Next
		mean = mean / weightSum
		norm = ConstantTable2.ConstantKeyValue(5)
		weightNorm = ConstantTable2.ConstantKeyValue(5)
		' weighted holds the centred values, and these act as the multiplier in every later inner
		' product.
		For level = 1 To levelCount
			work(0, level) = ConstantTable2.ConstantKeyValue(0)
			work(1, level) = values(level) - mean
			weighted(level) = work(1, level) * weights(level)
			weightNorm = weightNorm + weights(level)
			norm = norm + weighted(level) * work(1, level)
		Next
		weightNorm = Math.Sqrt(weightNorm)
		norm = Math.Sqrt(norm)
		alpha = ConstantTable2.ConstantKeyValue(5)
		beta = ConstantTable2.ConstantKeyValue(5)
		' alpha and beta are sums over levels of the centred value times the newest row times the
		' newest or previous row. The recurrence below consumes them.
		For level = 1 To levelCount
			factors(0, level) = work(0, level) / weightNorm
			factors(1, level) = work(1, level) / norm
			product = weighted(level) * factors(1, level)
			alpha = alpha + product * factors(1, level)
			beta = beta + product * factors(0, level)
		Next
		' Each pass builds row degree+1 from the centred row shifted by alpha, times row degree,
		' minus beta times row degree−1. It normalises the new row and then recomputes alpha and
		' beta from it for the next pass.
		For degree = 1 To maxDegree - 1
			nextDegree = degree + 1
			prevDegree = degree - 1
			norm = ConstantTable2.ConstantKeyValue(5)
			For level = 1 To levelCount
				work(nextDegree, level) = (work(1, level) - alpha) * factors(degree, level) - beta * factors(prevDegree, level)
				norm = norm + weights(level) * Math.Pow(work(nextDegree, level), ConstantTable2.ConstantKeyValue(8))
			Next
			norm = Math.Sqrt(norm)
			alpha = ConstantTable2.ConstantKeyValue(5)
			beta = ConstantTable2.ConstantKeyValue(5)
			For level = 1 To levelCount
				factors(nextDegree, level) = work(nextDegree, level) / norm
				product = weighted(level) * factors(nextDegree, level)
				alpha = alpha + product * factors(nextDegree, level)
				beta = beta + product * factors(degree, level)
			Next
		Next
		Array.Clear(work, 0, work.Length)
		Array.Clear(weighted, 0, weighted.Length)
	End Sub

	''' <summary>
	''' Sets total to the product of the usable level counts and chooses each entry's starting
	''' level. Kind 5 entries count all their levels and start at 1. Other kinds count levelCounts −
	''' 1 and start at 2 when flagged. Entries with at most one level do not multiply total, and if
	''' flagged they have their flag cleared with startLevels left untouched. For example, kinds {5,
	''' 1}, levelCounts {3, 4} and flags {0, 1} give total 9 and startLevels {1, 2}.
	''' </summary>
	Public Sub CountValidSubtrees(ByRef total As Integer, ByRef count As Integer, ByRef startLevels() As Integer, ByRef levelCounts() As Integer, ByRef flags() As Integer, ByRef kinds() As Integer)
		Dim i, kind, flag As Integer

		total = 1
		For i = 1 To count
			kind = kinds(i)
			If kind = 5 Then
				flag = flags(i)
				If flag = 1 Then
					If levelCounts(i) > 1 Then
						startLevels(i) = 1
					Else
						flags(i) = 0
					End If
					If levelCounts(i) > 1 Then
						total = total * levelCounts(i)
					End If
				Else
					startLevels(i) = 1
					If levelCounts(i) > 1 Then
						total = total * levelCounts(i)
					End If
				End If
			Else
				flag = flags(i)
				If flag = 1 Then
					If levelCounts(i) > 1 Then
						startLevels(i) = 2
					Else
						flags(i) = 0
					End If
					If levelCounts(i) > 1 Then
						total = total * (levelCounts(i) - 1)
					End If
				Else
					startLevels(i) = 1
					If levelCounts(i) > 1 Then
						total = total * (levelCounts(i) - 1)
					End If
				End If
			End If
		Next
	End Sub

	''' <summary>
	''' Advances counters like an odometer whose last digit is at position. The digit is
	''' incremented, the value equal to skips(position) is stepped over, and on passing
	''' limits(position) the digit resets and the carry recurses to position − 1. Recursion stops at
	''' position 0, so an overflow of digit 1 just wraps. For example, with limit 3 and skip 2, the
	''' digit goes 1, 3, then resets to 1 and carries.
	''' </summary>
	Public Sub AdvanceCounters(ByRef position As Integer, ByRef counters() As Integer, ByRef limits() As Integer, ByRef skips() As Integer)
		Dim previous As Integer
		If position > 0 Then
			counters(position) = counters(position) + 1
			If counters(position) = skips(position) Then counters(position) = counters(position) + 1
			If counters(position) > limits(position) Then
				' The reset value is the first value that is not skipped: 2 when the skipped value
				' is 1, otherwise 1.
				If skips(position) = 1 Then
					counters(position) = 2
				Else
					counters(position) = 1
				End If
				previous = position - 1
				AdvanceCounters(previous, counters, limits, skips)
			End If
		End If
	End Sub

	''' <summary>
	''' Builds the display label for term model.DfGroups(term), joining its variables in VarId
	''' order. Numeric variables, those with index up to numericCount, add just their VLab.
	''' Categorical variables also append their normalised level text to levelLabel and add a
	''' C_Type-dependent fragment to label. Afterwards it records names and levels on the group and
	''' flags each categorical variable used.
	''' </summary>
	Public Sub BuildVariableLabels(ByRef term As Integer, ByRef numericCount As Integer, ByRef model As LinearModelTypes.MdlModelType, ByRef label As String, ByRef levelLabel As String)

		Dim reference As String
		Dim level, varIndex, j As Integer
		Dim levelText As String
		With model.DfGroups(term)
			levelLabel = ""
			For j = 1 To .NumVars
				varIndex = .VarId(j)
				If varIndex <= numericCount Then
					If j = 1 Then
						If .NumVars <= 1 Then
							label = model.VLab(varIndex)
						Else
							label = model.VLab(varIndex)
						End If
					Else
						label = label & StringTable.GetString(3056945) & model.VLab(varIndex)
					End If
				Else
					If Len(levelLabel) = 0 Then
						' Categorical variables map into model.Cat by subtracting numericCount,
						' and .Lvl(j) selects the level within that variable.
						levelLabel = CStr(TextFormatter.NormalizeValue(0, model.Cat(varIndex - numericCount).C(.Lvl(j))))
					Else
						levelLabel = CStr(levelLabel & StringTable.GetString(3057026) & TextFormatter.NormalizeValue(0, model.Cat(varIndex - numericCount).C(.Lvl(j))))
					End If

					Select Case model.Vars(varIndex).C_Type
						Case 1
							levelText = CStr(model.Cat(varIndex - numericCount).C(.Lvl(j)))
							reference = CStr(model.Cat(varIndex - numericCount).C(model.Vars(varIndex).RefIndex))
							If j = 1 Then
								label = StringTable.GetString(3057100) & model.VLab(varIndex) & StringTable.GetString(3057092) & levelText & StringTable.GetString(3061032) & reference & StringTable.GetString(3061013)
							Else
								label = label & StringTable.GetString(3049975) & model.VLab(varIndex) & StringTable.GetString(3057092) & levelText & StringTable.GetString(3061032) & reference & StringTable.GetString(3061013)
							End If
						Case 2
							' Levels above RefIndex shift down by one, so the numbering skips the
							' reference level. For example, RefIndex 2 and Lvl 3 give level 2.
							If .Lvl(j) <= model.Vars(varIndex).RefIndex Then
								level = .Lvl(j)
							Else
								level = .Lvl(j) - 1
							End If
							Select Case level
								Case 1
									levelText = StringTable.GetString(3055031)
								Case 2
									levelText = StringTable.GetString(3053811)
								Case 3
									levelText = StringTable.GetString(3053987)
								Case Else
									levelText = StringTable.GetString(3054071) & CStr(level)
							End Select
							If j = 1 Then
								label = StringTable.GetString(3057100) & model.VLab(varIndex) & StringTable.GetString(3057092) & levelText & StringTable.GetString(3061013)
							Else
								label = label & StringTable.GetString(3049975) & model.VLab(varIndex) & StringTable.GetString(3057092) & levelText & StringTable.GetString(3061013)
							End If
						Case 3
							If .Lvl(j) <= model.Vars(varIndex).RefIndex Then
								level = .Lvl(j)
							Else
								level = .Lvl(j) - 1
							End If
							If j = 1 Then
								label = StringTable.GetString(3057100) & model.VLab(varIndex) & StringTable.GetString(3054028) & CStr(level) & StringTable.GetString(3061013)
							Else
								label = label & StringTable.GetString(3049975) & model.VLab(varIndex) & StringTable.GetString(3054028) & CStr(level) & StringTable.GetString(3061013)
							End If
						Case 5
							levelText = CStr(model.Cat(varIndex - numericCount).C(.Lvl(j)))
							' Non-numeric level text is wrapped on both sides by the same table
							' string.
							If IsNumeric(levelText) = False Then
								levelText = StringTable.GetString(3054503) & levelText & StringTable.GetString(3054503)
							End If
							If j = 1 Then
								label = StringTable.GetString(3057100) & model.VLab(varIndex) & StringTable.GetString(3054571) & levelText & StringTable.GetString(3061013)
							Else
								label = label & StringTable.GetString(3049975) & model.VLab(varIndex) & StringTable.GetString(3054571) & levelText & StringTable.GetString(3061013)
							End If
						Case Else
							levelText = CStr(model.Cat(varIndex - numericCount).C(.Lvl(j)))
							If IsNumeric(levelText) = False Then
								levelText = StringTable.GetString(3054503) & levelText & StringTable.GetString(3054503)
							End If
							If j = 1 Then
								label = StringTable.GetString(3057100) & model.VLab(varIndex) & StringTable.GetString(3054571) & levelText & StringTable.GetString(3061013)
							Else
								label = label & StringTable.GetString(3049975) & model.VLab(varIndex) & StringTable.GetString(3054571) & levelText & StringTable.GetString(3061013)
							End If
					End Select
				End If
			Next

			' NameVars is filled by position j, but NameLevels is indexed by the variable index
			' itself. Both are sized to NumXs.
			ReDim .NameVars(model.NumXs)
			ReDim .NameLevels(model.NumXs)
			For j = 1 To .NumVars
				varIndex = .VarId(j)
				.NameVars(j) = model.VLab(varIndex)
				If varIndex > numericCount Then
					model.Vars(varIndex).CatVarIdUsed = 1
					.NameLevels(varIndex) = CStr(model.Cat(varIndex - numericCount).C(.Lvl(j)))
				End If
			Next
		End With
	End Sub

	''' <summary>
	''' Sets each term's Label and its LSMean(0) label, then builds XLab plus the two-part split
	''' labels XLab1 and XLab2. Finally it lists in model.CatVarIdUsed the indices of the
	''' categorical variables that BuildVariableLabels flagged.
	''' </summary>
	Public Sub BuildExpressionLabels(ByRef labelMode As Integer, ByRef responseIndex As Integer, ByRef numericCount As Integer, ByRef model As LinearModelTypes.MdlModelType)

		Dim k, labelCount, j, m As Integer
		Dim termLabel, levelLabel As String
		Dim separator As String

		For j = 1 To model.NumXs
			termLabel = ""
			' A term with no variables gets a fixed table label and uses it for its level label as
			' well.
			If model.DfGroups(j).NumVars = 0 Then
				termLabel = StringTable.GetString(3053235)
				levelLabel = termLabel
			Else
				BuildVariableLabels(j, numericCount, model, termLabel, levelLabel)
			End If
			model.DfGroups(j).Label = termLabel

			' ReDim replaces any earlier LSMean array with a single fresh slot 0.
			ReDim model.DfGroups(j).LSMean(0)
			model.DfGroups(j).LSMean(0).Ls.Label = levelLabel
		Next
		' In mode 0, slot 0 is a fixed label, slots 1..NumXs−1 take the terms shifted by one, and
		' the response label sits in the last slot. In the other mode, slots 1..NumXs map directly
		' to the terms, the response goes to slot NumXs+1, and slot 0 is left unset.
		If labelMode = 0 Then
			labelCount = model.NumXs
			ReDim model.XLab(labelCount)
			ReDim model.XLab1(labelCount)
			ReDim model.XLab2(labelCount)
			If model.NumXs > 0 Then
				model.XLab(0) = StringTable.GetString(3053235)
				model.XLab(labelCount) = model.VLab(responseIndex)
				For k = 1 To model.NumXs - 1
					model.XLab(k) = model.DfGroups(k + 1).Label
				Next
			End If
		Else
			labelCount = model.NumXs + 1
			ReDim model.XLab(labelCount)
			ReDim model.XLab1(labelCount)
			ReDim model.XLab2(labelCount)
			model.XLab(labelCount) = model.VLab(responseIndex)
			For k = 1 To model.NumXs
				model.XLab(k) = model.DfGroups(k).Label
			Next
		End If
		' The preferred separator is tried first. Labels no longer than the table length limit are
		' kept whole with an empty second part. A second separator is tried next, and SplitLabel
		' is called with an empty separator as the last resort.
		For k = 0 To labelCount
			If InStr(model.XLab(k), StringTable.GetString(3053266)) > 0 Then
				separator = StringTable.GetString(3053266)
				TextFormatter.SplitLabel(separator, model.XLab(k), model.XLab1(k), model.XLab2(k))
			ElseIf Len(model.XLab(k)) <= ConstantTable2.ConstantHashValue(31) Then
				model.XLab1(k) = model.XLab(k)
				model.XLab2(k) = ""
			ElseIf InStr(model.XLab(k), StringTable.GetString(3053320)) > 0 Then
				separator = StringTable.GetString(3053320)
				TextFormatter.SplitLabel(separator, model.XLab(k), model.XLab1(k), model.XLab2(k))
			Else
				separator = ""
				TextFormatter.SplitLabel(separator, model.XLab(k), model.XLab1(k), model.XLab2(k))
			End If
		Next
		For m = 1 To model.NumXVars
			If model.Vars(m).CatVarIdUsed = 1 Then
				model.NumCatVarIdUsed = model.NumCatVarIdUsed + 1
			End If
		Next m
		ReDim model.CatVarIdUsed(model.NumCatVarIdUsed)

		' Collects the flagged variable indices in ascending order into CatVarIdUsed(1..k).
		k = 0
		For m = 1 To model.NumXVars
			If model.Vars(m).CatVarIdUsed = 1 Then
				k = k + 1
				model.CatVarIdUsed(k) = m
			End If
		Next m
	End Sub

	''' <summary>
	''' Builds an NumLevels-by-NumLevels Contrast matrix for each variable
	''' offset+1..offset+factorCount that has more than one level, with its layout chosen by C_Type.
	''' Apart from type 5, the reference row is skipped and stays zero from the ReDim.
	''' </summary>
	Public Sub BuildContrastMatrices(ByRef offset As Integer, ByRef factorCount As Integer, ByRef model As LinearModelTypes.MdlModelType)
		Dim smallest As Double
		Dim factors(,) As Double
		Dim weights() As Integer
		Dim contrastType As Integer
		Dim position As Integer
		Dim value As Double
		Dim row, factor, varIndex, m, n As Integer
		Dim levels() As Double

		For factor = 1 To factorCount
			varIndex = factor + offset
			With model.Vars(varIndex)
				If .NumLevels > 1 Then
					ReDim .Contrast(.NumLevels, .NumLevels)
					contrastType = .C_Type

					Select Case contrastType
						' Each non-reference row puts one table constant in the reference column,
						' another on its own diagonal, and a third everywhere else.
						Case 1
							For m = 1 To .NumLevels
								If m <> .RefIndex Then
									For n = 1 To .NumLevels
										If n = .RefIndex Then
											.Contrast(m, n) = ConstantTable2.ConstantKeyValue(49)
										ElseIf n = m Then
											.Contrast(m, n) = ConstantTable2.ConstantKeyValue(0)
										Else
											.Contrast(m, n) = ConstantTable2.ConstantKeyValue(5)
										End If
									Next
								End If
							Next
						Case 2
							ReDim levels(.NumLevels)
							For m = 1 To .NumLevels
								levels(m) = m
							Next
							' Builds orthogonal factor rows over the level numbers 1..NumLevels,
							' with NumLevels−1 rows above the constant row.
							ComputeProjectionFactors(.NumLevels, .NumLevels - 1, weights, levels, factors)
							For m = 1 To .NumLevels - 1
								For n = 1 To .NumLevels
									value = factors(m, n)
									If value > ConstantTable2.ConstantKeyValue(25) AndAlso value < smallest Then smallest = value
								Next
							Next
							' Non-reference rows consume factor rows 1, 2, … in order. Each row is
							' divided by its smallest entry above the table threshold, which gives
							' an entry of 1 at that minimum.
							row = 0
							For m = 1 To .NumLevels
								If m <> .RefIndex Then
									row = row + 1
									smallest = Math.Abs(ConstantTable2.ConstantKeyValue(9))
									For n = 1 To .NumLevels
										value = factors(row, n)
										If value > ConstantTable2.ConstantKeyValue(25) AndAlso value < smallest Then smallest = value
									Next
									For n = 1 To .NumLevels
										.Contrast(m, n) = factors(row, n) / smallest
									Next
								End If
							Next
						Case 3
							' row counts down from NumLevels while position counts up. Columns
							' before position get one constant, the position column gets −row, and
							' later columns get another constant. For example, with NumLevels 3
							' and RefIndex 3, row 1 has −2 in column 1 and row 2 has −1 in column
							' 2.
							row = .NumLevels
							position = 0
							For m = 1 To .NumLevels
								If m <> .RefIndex Then
									row = row - 1
									position = position + 1
									For n = 1 To .NumLevels
										If position > n Then
											.Contrast(m, n) = ConstantTable2.ConstantKeyValue(5)
										ElseIf position = n Then
											.Contrast(m, n) = 0 - row
										Else
											.Contrast(m, n) = ConstantTable2.ConstantKeyValue(0)
										End If
									Next
								End If
							Next
						' Unlike the other types, type 5 fills every row, including the reference
						' row, with a diagonal pattern.
						Case 5
							For m = 1 To .NumLevels
								For n = 1 To .NumLevels
									If n = m Then
										.Contrast(m, n) = ConstantTable2.ConstantKeyValue(0)
									Else
										.Contrast(m, n) = ConstantTable2.ConstantKeyValue(5)
									End If
								Next
							Next
						Case Else
							For m = 1 To .NumLevels
								If m <> .RefIndex Then
									For n = 1 To .NumLevels
										If n = m Then
											.Contrast(m, n) = ConstantTable2.ConstantKeyValue(0)
										Else
											.Contrast(m, n) = ConstantTable2.ConstantKeyValue(5)
										End If
									Next
								End If
							Next
					End Select
				End If
			End With
		Next
	End Sub

	''' <summary>
	''' Computes result as a table constant minus the normal CDF of a statistic. The statistic is
	''' the square root of |scale × variance|, minus z times the null weight, divided by the
	''' alternative weight. ratio must be positive for Math.Log.
	''' </summary>
	Public Sub ComputeDerivativeTerm(ByRef scale As Double, ByRef ratio As Double, ByRef factor As Double, ByRef alpha As Double, ByRef result As Double, ByRef weight As Double, ByRef proportion As Double, ByRef divisor As Double, ByRef sides As Integer, ByRef mode As Integer, ByRef lower As Double, ByRef upper As Double, ByRef panel As PASS_2025.PanelFrm)
		Dim z, weightAlt, logRatio, weightNull, statistic, variance As Double
		Dim varianceFlag As Integer
		PassLogRegBounds.ComputeHypoPValue(alpha, sides, z)
		logRatio = Math.Log(ratio)
		varianceFlag = 0
		weightNull = ComputeWeightFunction(varianceFlag, mode, logRatio, lower, upper)
		varianceFlag = 1
		weightAlt = ComputeWeightFunction(varianceFlag, mode, logRatio, lower, upper)
		variance = weight * factor * logRatio * logRatio * (ConstantTable2.ConstantKeyValue(0) - proportion) / divisor
		statistic = Math.Sqrt(Math.Abs(scale * variance)) - z * weightNull
		' When the alternative weight is not above the threshold, the division is skipped and a
		' fixed table statistic is used instead.
		If weightAlt > ConstantTable2.ConstantKeyValue(5) Then
			statistic = statistic / weightAlt
		Else
			statistic = ConstantTable2.ConstantKeyValue(6)
		End If

		result = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(statistic)
	End Sub

	''' <summary>
	''' With useVariance 0, the value depends only on mode, lower and upper. Otherwise it also
	''' depends on logRatio and is returned as the square root of its absolute value. Mode 1 uses
	''' lower, mode 2 uses the interval lower..upper, mode 3 uses lower as a proportion, and any
	''' other mode uses upper.
	''' </summary>
	Public Function ComputeWeightFunction(ByRef useVariance As Integer, ByRef mode As Integer, ByRef logRatio As Double, ByRef lower As Double, ByRef upper As Double) As Double

		Dim value, firstMoment, zeroMoment, secondMoment As Double
		Dim lowExponent, range, highExponent, lowExp As Double

		If useVariance = 0 Then
			Select Case mode
				Case 1
					value = lower
				Case 2
					value = Math.Pow(upper - lower, ConstantTable2.ConstantKeyValue(8)) / ConstantTable2.ConstantKeyValue(138)
					value = ConstantTable2.ConstantKeyValue(0) / Math.Sqrt(value)
				Case 3
					' Abs keeps the square root real if the product is negative.
					value = Math.Sqrt(Math.Abs(ConstantTable2.ConstantKeyValue(0) / (lower * (ConstantTable2.ConstantKeyValue(0) - lower))))
				Case Else
					value = ConstantTable2.ConstantKeyValue(0) / upper
			End Select
		Else
			Select Case mode
				Case 1
					value = Math.Pow(lower - logRatio, ConstantTable2.ConstantKeyValue(51))
					value = value / lower
				Case 2
					highExponent = logRatio * upper
					Dim highExp As Double = Math.Exp(highExponent)
					lowExponent = logRatio * lower
					lowExp = Math.Exp(lowExponent)
					range = upper - lower
					' These are closed-form moments taken from Exp at both bounds, divided by the
					' range times powers of logRatio. A zero logRatio or an upper equal to lower
					' makes them divide by zero.
					zeroMoment = (highExp - lowExp) / (range * logRatio)
					firstMoment = (highExp * (highExponent - ConstantTable2.ConstantKeyValue(0)) - lowExp * (lowExponent - ConstantTable2.ConstantKeyValue(0))) / (range * logRatio * logRatio)
					secondMoment = (highExp * (ConstantTable2.ConstantKeyValue(8) - ConstantTable2.ConstantKeyValue(8) * highExponent + highExponent * highExponent) - lowExp * (ConstantTable2.ConstantKeyValue(8) - ConstantTable2.ConstantKeyValue(8) * lowExponent + lowExponent * lowExponent)) / (range * logRatio * logRatio * logRatio)
					value = zeroMoment / (zeroMoment * secondMoment - firstMoment * firstMoment)
				Case 3
					value = ConstantTable2.ConstantKeyValue(0) / (ConstantTable2.ConstantKeyValue(0) - lower) + ConstantTable2.ConstantKeyValue(0) / (lower * Math.Exp(logRatio))
				Case Else
					value = -logRatio * lower - logRatio * logRatio / ConstantTable2.ConstantKeyValue(8) * upper * upper
					' Caps the exponent at a table constant before Exp, so the result stays
					' bounded for large exponents.
					If value < ConstantTable2.ConstantKeyValue(275) Then
						value = ConstantTable2.ConstantKeyValue(0) / upper * (ConstantTable2.ConstantKeyValue(0) / upper) * Math.Exp(value)
					Else
						value = ConstantTable2.ConstantKeyValue(0) / upper * (ConstantTable2.ConstantKeyValue(0) / upper) * Math.Exp(ConstantTable2.ConstantKeyValue(275))
					End If
			End Select
			value = Math.Sqrt(Math.Abs(value))
		End If

		ComputeWeightFunction = value
	End Function

	''' <summary>
	''' Sets coefficient from a rational expression in log(numerator/denominator), choosing the form
	''' by whether the log exceeds a table threshold, and then sets ratio to numerator/coefficient.
	''' failed becomes 1 when the denominator or the log equals the table constant, or when the
	''' coefficient ends up equal to it. In those cases ratio is left unchanged.
	''' </summary>
	Public Sub ComputeLogRatioTerm(ByRef numerator As Double, ByRef denominator As Double, ByRef coefficient As Double, ByRef ratio As Double, ByRef failed As Integer)

		Dim logValue As Double
		failed = 0
		If denominator = ConstantTable2.ConstantKeyValue(5) Then
			failed = 1
			Exit Sub
		End If
		logValue = Math.Log(numerator / denominator)
		coefficient = (ConstantTable2.ConstantKeyValue(726) + ConstantTable2.ConstantKeyValue(727) * logValue - ConstantTable2.ConstantKeyValue(728) * logValue * logValue) / logValue
		' coefficient has already divided by logValue at this point. A failing log only discards
		' that Double result, which may be infinite or NaN, and raises no exception.
		If logValue = ConstantTable2.ConstantKeyValue(5) Then
			failed = 1
			Exit Sub
		End If
		If Not (logValue <= ConstantTable2.ConstantKeyValue(725)) Then
			coefficient = (ConstantTable2.ConstantKeyValue(729) + ConstantTable2.ConstantKeyValue(730) * logValue + ConstantTable2.ConstantKeyValue(731) * logValue * logValue) / logValue
			coefficient = coefficient / (ConstantTable2.ConstantKeyValue(732) + ConstantTable2.ConstantKeyValue(733) * logValue + logValue * logValue)
		End If
		If coefficient <> ConstantTable2.ConstantKeyValue(5) Then
			ratio = numerator / coefficient
			Exit Sub
		End If
		failed = 1
	End Sub

End Module
