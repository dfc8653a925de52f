' Builds the text pieces and report subheadings for a power and sample-size procedure, and works
' out how a total sample is split across groups. The Append methods add resource text to a string
' passed by reference; the Format and Scaled methods fill tokens already in that string through
' TextFormatter.ReplaceWithFallback. The Report methods send one chosen line to
' ArgumentPacker.AddSubheading1Copy for the structure F. ComputeNiDistribution fills the per-group
' arrays of an MCcntlPropDetailType. GlobalState.gEarlyBinding is the only module-wide value read,
' and it decides whether closing lines are added.
Option Strict Off
Option Explicit On

Partial Friend Module ButtonSetLoader

	Public Sub AppendPrefixMessage(ByVal ModeIn As Integer, ByVal ParamL As Integer, ByVal NumG As Integer, ByVal PP As Integer, ByRef lstrX As String)
		'Generate the estimates (targets) section for specific options.
		'Modes: 0 = Quantiles, 1 = Contrast specification.
		'NumG is the # groups or columns.           PP = Number of Populations.
		'lstrX is the string to which the output is appended.

		Dim lstrC As String = Nothing
		' PopN1 is a population suffix added to lstrC; it is left empty when there are exactly two
		' populations.
		Dim PopN1 As String
		If PP = 2 Then
			PopN1 = ""
		Else
			PopN1 = My.Resources.Label2682592
		End If

		' ParamL 2 and 4 give the same label, and ParamL 3 picks a whole label by PP instead of
		' adding the suffix. Any other ParamL leaves lstrC as Nothing, which VB concatenates as an
		' empty string.
		Select Case ParamL
			Case 0
				lstrC = My.Resources.Label2682594 & PopN1
			Case 1
				lstrC = My.Resources.Label2682637 & PopN1
			Case 2
				lstrC = My.Resources.Label2682626 & PopN1
			Case 3
				If PP = 2 Then
					lstrC = My.Resources.Label2682717
				Else
					lstrC = My.Resources.Label2682865
				End If
			Case 4
				lstrC = My.Resources.Label2682626 & PopN1
		End Select

		' This header line is appended for every ModeIn, so a ModeIn other than 0 or 1 adds only
		' this line.
		lstrX = lstrX & My.Resources.Label2681022

		Select Case ModeIn
			Case 0 'Quantiles
				lstrX = lstrX & My.Resources.Label2681127 & lstrC & My.Resources.Label2681088
				lstrX = lstrX & My.Resources.Label2681610
				lstrX = lstrX & My.Resources.Label2681769
				lstrX = lstrX & My.Resources.Label2681220
				lstrX = lstrX & My.Resources.Label2679816
				If GlobalState.gEarlyBinding = 0 Then lstrX = lstrX & My.Resources.Label2679915
			Case 1 ' Contrast Specification
				lstrX = lstrX & My.Resources.Label2686384
				lstrX = lstrX & My.Resources.Label2686520
				lstrX = lstrX & My.Resources.Label2681127 & lstrC & My.Resources.Label2686570

				' NumG 1 and 3 share their first line and differ in the rest; a NumG outside 0 to
				' 4 adds no group lines.
				Select Case NumG
					Case 0
						lstrX = lstrX & My.Resources.Label2686770
						lstrX = lstrX & My.Resources.Label2686795
					Case 1
						lstrX = lstrX & My.Resources.Label2686881
						lstrX = lstrX & My.Resources.Label2685001
						lstrX = lstrX & My.Resources.Label2685181
					Case 2
						lstrX = lstrX & My.Resources.Label2685127
						lstrX = lstrX & My.Resources.Label2685303
					Case 3
						lstrX = lstrX & My.Resources.Label2686881
						lstrX = lstrX & My.Resources.Label2685394
						lstrX = lstrX & My.Resources.Label2685468
					Case 4
						lstrX = lstrX & My.Resources.Label2685525
						lstrX = lstrX & My.Resources.Label2685574
				End Select

				' The contrast closing line is added only when gEarlyBinding is 0, after any group
				' lines.
				If GlobalState.gEarlyBinding = 0 Then lstrX = lstrX & My.Resources.Label2685707

		End Select
	End Sub

	''' <summary>
	''' Fills tokens in lstrX. Each call passes the current text, a token resource, the value and a
	''' shared fallback resource, and the call's result replaces lstrX. The SE and lstrS tokens are
	''' filled first for every ModeDF.
	''' </summary>
	Public Sub FormatCoefficientLines(ByVal ModeDF As Integer, ByVal Param As Integer, ByVal NumGp As Integer, ByVal GMN As Double, ByVal ERR As Double, ByRef lstrN As String, ByRef lstrD As String, ByVal SEin As Double, ByRef lstrS As String, ByRef lstrX As String)
		'Generate the standard deviations for each of the group means.

		lstrX = TextFormatter.ReplaceWithFallback(lstrX, My.Resources.Label2685924, SEin.ToString, My.Resources.Label2685915)
		lstrX = TextFormatter.ReplaceWithFallback(lstrX, My.Resources.Label2685918, lstrS, My.Resources.Label2685915)
		' ModeDF 0, 2, 3 and 4 fill the second token with lstrN; only ModeDF 1 uses ERR. Any other
		' ModeDF leaves both of these tokens as they are. GMN and ERR are written with
		' Double.ToString, so they follow the current culture.
		Select Case ModeDF
			Case 0
				lstrX = TextFormatter.ReplaceWithFallback(lstrX, My.Resources.Label2683966, GMN.ToString, My.Resources.Label2685915)
				lstrX = TextFormatter.ReplaceWithFallback(lstrX, My.Resources.Label2684019, lstrN, My.Resources.Label2685915)
			Case 1
				lstrX = TextFormatter.ReplaceWithFallback(lstrX, My.Resources.Label2683966, GMN.ToString, My.Resources.Label2685915)
				lstrX = TextFormatter.ReplaceWithFallback(lstrX, My.Resources.Label2684019, ERR.ToString, My.Resources.Label2685915)
			Case 2
				lstrX = TextFormatter.ReplaceWithFallback(lstrX, My.Resources.Label2683966, GMN.ToString, My.Resources.Label2685915)
				lstrX = TextFormatter.ReplaceWithFallback(lstrX, My.Resources.Label2684019, lstrN, My.Resources.Label2685915)
			Case 3
				lstrX = TextFormatter.ReplaceWithFallback(lstrX, My.Resources.Label2683966, GMN.ToString, My.Resources.Label2685915)
				lstrX = TextFormatter.ReplaceWithFallback(lstrX, My.Resources.Label2684019, lstrN, My.Resources.Label2685915)
			Case 4
				lstrX = TextFormatter.ReplaceWithFallback(lstrX, My.Resources.Label2683966, GMN.ToString, My.Resources.Label2685915)
				lstrX = TextFormatter.ReplaceWithFallback(lstrX, My.Resources.Label2684019, lstrN, My.Resources.Label2685915)
		End Select

	End Sub

	''' <summary>
	''' Works like AppendPrefixMessage, with its own labels, but adds no shared header line. ParamL
	''' also adds extra lines in both modes.
	''' </summary>
	Public Sub AppendOffsetText(ByVal ModeIn As Integer, ByVal ParamL As Integer, ByVal NumG As Integer, ByVal PP As Integer, ByRef lstrX As String)
		'NumG is the # of groups or cols in the row or columns effect param or # of interactions in Cell means.

		Dim lstrC As String = Nothing
		Dim PopN1 As String
		If PP = 2 Then
			PopN1 = ""
		Else
			PopN1 = My.Resources.Label2684107
		End If

		Select Case ParamL
			Case 0
				lstrC = My.Resources.Label2684097 & PopN1
			Case 1
				lstrC = My.Resources.Label2684220 & PopN1
			Case 2
				lstrC = My.Resources.Label2673789 & PopN1
			Case 3
				If PP = 2 Then
					lstrC = My.Resources.Label2673730
				Else
					lstrC = My.Resources.Label2673844
				End If
			Case 4
				lstrC = My.Resources.Label2673789 & PopN1
		End Select

		Select Case ModeIn
			Case 0
				lstrX = lstrX & My.Resources.Label2673799 & lstrC & My.Resources.Label2673892
				lstrX = lstrX & My.Resources.Label2674227
				lstrX = lstrX & My.Resources.Label2673967
				' ParamL 2 adds one extra line and ParamL 4 adds two, in both modes. The same
				' resources are used again in the ModeIn 1 branch.
				If ParamL = 2 Then lstrX = lstrX & My.Resources.Label2674279

				If ParamL = 4 Then
					lstrX = lstrX & My.Resources.Label2674384
					lstrX = lstrX & My.Resources.Label2674617
				End If

				' The quantile branch and the contrast branch each use a different closing line
				' under the same gEarlyBinding test.
				If GlobalState.gEarlyBinding = 0 Then lstrX = lstrX & My.Resources.Label2674664
			Case 1
				lstrX = lstrX & My.Resources.Label2673799 & lstrC & My.Resources.Label2674638
				Select Case NumG
					Case 0
						lstrX = lstrX & My.Resources.Label2672869
						lstrX = lstrX & My.Resources.Label2670992
					Case 1
						lstrX = lstrX & My.Resources.Label2671079
						lstrX = lstrX & My.Resources.Label2671219
						lstrX = lstrX & My.Resources.Label2671279
					Case 2
						lstrX = lstrX & My.Resources.Label2671331
						lstrX = lstrX & My.Resources.Label2671377
					Case 3
						lstrX = lstrX & My.Resources.Label2671079
						lstrX = lstrX & My.Resources.Label2671610
						lstrX = lstrX & My.Resources.Label2671425
					Case 4
						lstrX = lstrX & My.Resources.Label2677818
						lstrX = lstrX & My.Resources.Label2677851
				End Select

				If ParamL = 2 Then lstrX = lstrX & My.Resources.Label2674279

				If ParamL = 4 Then
					lstrX = lstrX & My.Resources.Label2674384
					lstrX = lstrX & My.Resources.Label2674617
				End If

				If GlobalState.gEarlyBinding = 0 Then lstrX = lstrX & My.Resources.Label2678054
		End Select

	End Sub

	''' <summary>
	''' Does the same token filling as FormatCoefficientLines, with its own token and fallback
	''' resources and without the SE and lstrS tokens. ModeDF 1 again takes ERR where the other
	''' modes take lstrN.
	''' </summary>
	Public Sub AppendScaledLines(ByVal ModeDF As Integer, ByVal Param As Integer, ByVal NumGp As Integer, ByVal GMN As Double, ByVal ERR As Double, ByRef lstrN As String, ByRef lstrD As String, ByRef lstrX As String)
		'Generate the Group Sizes Params.
		' NumGP = number of groups

		Select Case ModeDF
			Case 0
				lstrX = TextFormatter.ReplaceWithFallback(lstrX, My.Resources.Label2676745, GMN.ToString, My.Resources.Label2676804)
				lstrX = TextFormatter.ReplaceWithFallback(lstrX, My.Resources.Label2676954, lstrN, My.Resources.Label2676804)
			Case 1
				lstrX = TextFormatter.ReplaceWithFallback(lstrX, My.Resources.Label2676745, GMN.ToString, My.Resources.Label2676804)
				lstrX = TextFormatter.ReplaceWithFallback(lstrX, My.Resources.Label2676954, ERR.ToString, My.Resources.Label2676804)
			Case 2
				lstrX = TextFormatter.ReplaceWithFallback(lstrX, My.Resources.Label2676745, GMN.ToString, My.Resources.Label2676804)
				lstrX = TextFormatter.ReplaceWithFallback(lstrX, My.Resources.Label2676954, lstrN, My.Resources.Label2676804)
			Case 3
				lstrX = TextFormatter.ReplaceWithFallback(lstrX, My.Resources.Label2676745, GMN.ToString, My.Resources.Label2676804)
				lstrX = TextFormatter.ReplaceWithFallback(lstrX, My.Resources.Label2676954, lstrN, My.Resources.Label2676804)
			Case 4
				lstrX = TextFormatter.ReplaceWithFallback(lstrX, My.Resources.Label2676745, GMN.ToString, My.Resources.Label2676804)
				lstrX = TextFormatter.ReplaceWithFallback(lstrX, My.Resources.Label2676954, lstrN, My.Resources.Label2676804)
		End Select

	End Sub

	''' <summary>
	''' Sends one subheading to F, built from a shared prefix. ModeDF 1 puts NumG - 1 in the text,
	''' so NumG = 4 shows 3. ModeDF 2 puts GMN in the text. Any other ModeDF sends nothing.
	''' </summary>
	Public Sub ReportPowerError(ByVal ModeDF As Integer, ByVal NumG As Integer, ByVal GMN As Double, ByRef F As PassStructures.HeType)
		'Generate Input of Ng so that ANOVA Power and Sample Size can be solved.
		'GMN is Group Mean value of mean/error.

		Dim str1 As String
		str1 = My.Resources.Label2677209

		Select Case ModeDF
			Case 0
				Call ArgumentPacker.AddSubheading1Copy(str1 & My.Resources.Label2677402, F, 3)
			Case 1
				Call ArgumentPacker.AddSubheading1Copy(str1 & My.Resources.Label2677496 & (NumG - 1).ToString & My.Resources.Label2677461, F, 3)
			Case 2
				Call ArgumentPacker.AddSubheading1Copy(str1 & My.Resources.Label2677463 & GMN.ToString & My.Resources.Label2677461, F, 3)
		End Select
	End Sub

	''' <summary>
	''' Param is checked against nfi before In1. If both match, only the nfi branch runs.
	''' </summary>
	Public Sub ReportGroupMessage(ByVal Param As Integer, ByVal modein As Integer, ByVal pli As Integer, ByVal nfi As Integer, ByVal In1 As Integer, ByRef F As PassStructures.HeType)
		Dim lstr1 As String
		lstr1 = My.Resources.Label2677542

		Select Case Param
			Case nfi
				Select Case modein
					' modein 0 and 2 share one suffix. In the In1 branch, pli 0 reuses that suffix
					' and pli 1 reuses the modein 3 suffix.
					Case 0, 2
						Call ArgumentPacker.AddSubheading1Copy(lstr1 & My.Resources.Label2677619, F, 3)
					Case 1
						Call ArgumentPacker.AddSubheading1Copy(lstr1 & My.Resources.Label2677579, F, 3)
					Case 3
						Call ArgumentPacker.AddSubheading1Copy(lstr1 & My.Resources.Label2698815, F, 3)
				End Select
			Case In1
				Select Case pli
					Case 0
						Call ArgumentPacker.AddSubheading1Copy(lstr1 & My.Resources.Label2677619, F, 3)
					Case 1
						Call ArgumentPacker.AddSubheading1Copy(lstr1 & My.Resources.Label2698815, F, 3)
				End Select
		End Select

	End Sub

	''' <summary>
	''' Case ModeSM has no body. When pli equals ModeSM, nothing is sent, even if pli also equals
	''' OneTwo, because Select Case runs only the first matching case.
	''' </summary>
	Public Sub ReportMismatch(ByVal pli As Integer, ByVal modein As Integer, ByVal ModeSM As Integer, ByVal OneTwo As Integer, ByRef F As PassStructures.HeType)
		'Lowest/Highest for the Smallest mean.

		Dim lstr1 As String

		Select Case pli
			Case ModeSM
			Case OneTwo
				lstr1 = My.Resources.Label2697284
				Select Case modein
					Case 0
						Call ArgumentPacker.AddSubheading1Copy(lstr1 & My.Resources.Label2697630, F, 3)
					Case 1
						Call ArgumentPacker.AddSubheading1Copy(lstr1 & My.Resources.Label2697826, F, 3)
					Case 2
						Call ArgumentPacker.AddSubheading1Copy(lstr1 & My.Resources.Label2696267, F, 3)
					Case 3
						Call ArgumentPacker.AddSubheading1Copy(lstr1 & My.Resources.Label2696226, F, 3)
					Case 4
						Call ArgumentPacker.AddSubheading1Copy(lstr1 & My.Resources.Label2696432, F, 3)
				End Select
		End Select

	End Sub

	''' <summary>
	''' Works like ReportMismatch with its own prefix and suffixes; pli equal to ModeLM again ends
	''' the method without output.
	''' </summary>
	Public Sub ReportMismatchAlt(ByVal pli As Integer, ByVal modein As Integer, ByVal ModeLM As Integer, ByVal OneTwo As Integer, ByRef F As PassStructures.HeType)
		'Lowest/Highest for the Largest mean.

		Dim lstr1 As String

		Select Case pli
			Case ModeLM
			Case OneTwo
				lstr1 = My.Resources.Label2701578
				Select Case modein
					Case 0
						Call ArgumentPacker.AddSubheading1Copy(lstr1 & My.Resources.Label2700580, F, 3)
					Case 1
						Call ArgumentPacker.AddSubheading1Copy(lstr1 & My.Resources.Label2700816, F, 3)
					Case 2
						Call ArgumentPacker.AddSubheading1Copy(lstr1 & My.Resources.Label2688422, F, 3)
					Case 3
						Call ArgumentPacker.AddSubheading1Copy(lstr1 & My.Resources.Label2688472, F, 3)
					Case 4
						Call ArgumentPacker.AddSubheading1Copy(lstr1 & My.Resources.Label2688530, F, 3)
				End Select
		End Select

	End Sub

	''' <summary>
	''' InA is set from the constant table no matter what the other arguments are. The arrays passed
	''' in are left as given.
	''' </summary>
	Public Sub FindGroupRange(ByVal pli As Integer, ByVal modein As Integer, ByVal Param As Integer, ByVal Step1 As Integer, ByVal Step2 As Integer, ByRef InA As Integer, ByRef lstrT() As String, ByRef lstrsub() As String)

		InA = ConstantTable2.ConstantHashValue(15)

		Select Case pli
			Case Step1
		End Select

	End Sub

	''' <summary>
	''' Only InA is written, with the same table value as in FindGroupRange.
	''' </summary>
	Public Sub FindGroupRangeAlt(ByVal pli As Integer, ByVal modein As Integer, ByVal Param As Integer, ByVal Step1 As Integer, ByVal Step2 As Integer, ByRef InA As Integer, ByRef lstrT() As String, ByRef lstrsub() As String)

		InA = ConstantTable2.ConstantHashValue(15)

		Select Case pli
			Case Step1
				Select Case modein
					Case 0
					Case 1
					Case 2
					Case 3
				End Select
			Case Step2
				Select Case Param
					Case 0
					Case 1
					Case 2
					Case 3
					Case 4
				End Select
		End Select

	End Sub

	''' <summary>
	''' Counts the groups across all sets from FirstSet onward, then fills Ni, ARatio and Pcnt by
	''' the method chosen in InputPower. The arrays are re-dimensioned to NumGroups, but the groups
	''' are numbered from 1.
	''' </summary>
	Public Sub ComputeNiDistribution(ByRef FirstSet As Integer, ByRef McD As PowerTypes.MCcntlPropDetailType)
		Dim k As Integer
		Dim m As Double
		Dim n, r As Integer
		Dim iSet, iGrp, j As Integer
		Dim x As Double
		Dim idx, misses, iCount As Integer
		Dim remaining, stepVal, limitVal As Double

		McD.NumGroups = 0
		' Only sets with at least one group are counted. For example, NGroups of 2, 0 and 3 give
		' NumGroups = 5. This matches the inner loops further down, which run zero times for such
		' sets.
		For iSet = FirstSet To McD.MaxSets
			If McD.NGroups(iSet) >= 1 Then
				McD.NumGroups = McD.NumGroups + McD.NGroups(iSet)
			End If
		Next
		' SetLab is resized for every InputPower. For InputPower -1 and 1, this is the only array
		' changed.
		ReDim McD.SetLab(McD.NumGroups)

		Select Case McD.InputPower
			Case 0
				ReDim McD.Ni(McD.NumGroups)
				ReDim McD.ARatio(McD.NumGroups)
				ReDim McD.Pcnt(McD.NumGroups)
				' In InputPower 0, every group gets the same base size NBase.
				For j = 1 To McD.NumGroups
					McD.Ni(j) = McD.NBase
				Next
			Case 2
				ReDim McD.Ni(McD.NumGroups)
				ReDim McD.ARatio(McD.NumGroups)
				ReDim McD.Pcnt(McD.NumGroups)
				k = 0
				m = ConstantTable2.ConstantKeyValue(5)
				' When the total N is smaller than the group count, the first N groups get one
				' table value and the rest get another. The method then returns at once, so ARatio
				' and Pcnt stay at their reset values.
				If McD.N < McD.NumGroups Then
					n = McD.NumGroups
					For r = 1 To n
						If r <= McD.N Then
							McD.Ni(r) = ConstantTable2.ConstantKeyValue(0)
						Else
							McD.Ni(r) = ConstantTable2.ConstantKeyValue(5)
						End If
					Next
					Exit Sub
				End If

				' Each group takes the absolute share of its set, and m adds up these shares,
				' starting from a table value.
				For iSet = FirstSet To McD.MaxSets
					For iGrp = 1 To McD.NGroups(iSet)
						k = k + 1
						McD.ARatio(k) = Math.Abs(McD.PcntSet(iSet))
						m = m + McD.ARatio(k)
					Next
				Next
				' m is replaced when it ends at or below that starting value, so the division
				' below never uses such a small m.
				If m <= ConstantTable2.ConstantKeyValue(5) Then m = ConstantTable2.ConstantKeyValue(0)

				x = ConstantTable2.ConstantKeyValue(5)
				For k = 1 To McD.NumGroups
					McD.Pcnt(k) = McD.ARatio(k) / m * ConstantTable2.ConstantKeyValue(10)
					' Math.Abs(Int(-v)) rounds a non-negative v up, because Int rounds toward
					' negative infinity. For example, with N = 10, shares 1 and 2 and an m of 3,
					' the sizes are 4 and 7. These add to 11, which the loop further down then
					' trims.
					McD.Ni(k) = Math.Abs(Int(-McD.N * McD.ARatio(k) / m))
					If McD.Ni(k) < ConstantTable2.ConstantKeyValue(0) Then
						McD.Ni(k) = ConstantTable2.ConstantKeyValue(0)
					End If
					x = x + McD.Ni(k)
				Next

				' Removes the surplus from groups one step at a time, moving backward from the
				' last group and wrapping around. Groups at or below the table minimum are
				' skipped. The loop stops when the surplus is used up or when a full pass of
				' NumGroups finds nothing left to take.
				If x > McD.N Then
					idx = McD.NumGroups + 1
					remaining = x - McD.N
					misses = 0
					Do
						idx = idx - 1
						If idx <= 0 Then idx = McD.NumGroups
						If McD.Ni(idx) > ConstantTable2.ConstantKeyValue(0) Then
							McD.Ni(idx) = McD.Ni(idx) - ConstantTable2.ConstantKeyValue(0)
							remaining = remaining - ConstantTable2.ConstantKeyValue(0)
							misses = 0
						Else
							misses = misses + 1
						End If
					Loop Until remaining <= ConstantTable2.ConstantKeyValue(5) Or misses = McD.NumGroups
				ElseIf x < McD.N Then
					' Adds the shortfall one step at a time to groups, moving backward from the
					' last group and wrapping around in the same way.
					limitVal = McD.N - x
					idx = McD.NumGroups + 1
					For stepVal = ConstantTable2.ConstantKeyValue(0) To limitVal Step ConstantTable2.ConstantKeyValue(0)
						idx = idx - 1
						If idx <= 0 Then idx = McD.NumGroups
						McD.Ni(idx) = McD.Ni(idx) + ConstantTable2.ConstantKeyValue(0)
					Next
				End If
			Case 3
				ReDim McD.Ni(McD.NumGroups)
				ReDim McD.ARatio(McD.NumGroups)
				ReDim McD.Pcnt(McD.NumGroups)
				iCount = 0
				' In InputPower 3, every group in a set takes that set's fixed size NiSet. Groups
				' are numbered in set order.
				For iSet = FirstSet To McD.MaxSets
					For iGrp = 1 To McD.NGroups(iSet)
						iCount = iCount + 1
						McD.Ni(iCount) = McD.NiSet(iSet)
					Next
				Next
			Case -1, 1
		End Select
	End Sub
End Module
