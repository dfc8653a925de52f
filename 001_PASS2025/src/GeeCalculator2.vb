Module GeeCalculator2
	Private Enum GeeBinDetailField
		None = 0
		Power = 1
		Alpha = 2
		N = 3
		R = 4
		Rbar = 5
		P11 = 6
		P21 = 6
		DiffSlope = 7
		AltHypo = 8
		ActualPower = 9
		Rhoo = 10
	End Enum

	''' <summary>
	''' Reads one worksheet column into DATA.Values(1..NumValues), leaving index 0 unused. ErrFlag
	''' comes back 0 only when every value was read. The caller sets DataRangeFlag before the call.
	''' </summary>
	Private Sub ReadColumn(ByVal VarName As String, ByRef frm As PASS_2025.SpreadsheetFrm, ByRef DATA As SampleSizeCalc.GEEColumnOfDataType)

		Dim Found As Integer
		Dim Col() As Integer
		DATA.ErrFlag = 0
		Do
			DATA.ColNum = 0
			DATA.NumValues = 0
			DATA.ErrMsg = ""
			' ErrFlag is raised before each step that can fail, and ErrMsg is preset to that
			' step's message. Every Exit Sub below therefore leaves the flag and the matching
			' text. If no column is found, ErrMsg stays empty.
			DATA.ErrFlag = 1
			Call PageRangeParser.ParseRanges(1, VarName, Found, Col, frm)
			If Found < 1 Then Exit Sub
			' Only the first column matched by VarName is used.
			DATA.ColNum = Col(1)
			DATA.ColName = frm._sheetData.ColumnNames(DATA.ColNum)

			' Get the number of values ...
			DATA.NumValues = SpreadsheetNative.WorkspaceColumnLength(frm, DATA.ColNum)
			DATA.ErrFlag = 1
			DATA.ErrMsg = StringTable.GetString(2021290)
			If DATA.NumValues < 1 Then Exit Sub
			ReDim DATA.Values(DATA.NumValues)
			Dim Vr(1) As Object
			Dim VarInd As SpreadFormats.ValueType
			With VarInd
				.VarNo = DATA.ColNum
				For vv As Integer = 1 To DATA.NumValues
					.Row = vv
					Vr(1) = SpreadsheetNative.ReadWorkspaceCell(VarInd, frm)
					DATA.ErrFlag = 1
					DATA.ErrMsg = StringTable.GetString(2019339)
					DATA.Values(vv) = CDbl(Vr(1))
					' A value equal to ConstantKeyValue(9) ends the read as a failure. CalcPower
					' uses the same key to mark an unavailable power, and TransformProportion
					' passes it through.
					If DATA.Values(vv) = ConstantTable2.ConstantKeyValue(9) Then
						DATA.ErrFlag = 1
						Exit Sub
					End If

					If DATA.DataRangeFlag = 1 Then
						' Both ends are accepted: 0 and 1 pass, while 1.0001 fails.
						If DATA.Values(vv) > 1.0 Or DATA.Values(vv) < 0.0 Then
							DATA.ErrFlag = 1
							DATA.ErrMsg = StringTable.GetString(2019414)
							Exit Sub
						End If
					End If
				Next vv
				' This is the only success path; the Do loop never repeats.
				DATA.ErrFlag = 0
				Exit Do
			End With

		Loop

	End Sub

	''' <summary>
	''' Reads the two columns named by VarList(CompNum) and VarList(TrmNum), both limited to 0..1.
	''' EndFlag and ErrMsg are only ever set here, never cleared, so the caller must reset them
	''' first.
	''' </summary>
	Private Sub ReadColumnPair(ByVal CompNum As Integer, ByVal TrmNum As Integer, ByRef VarList() As PassStructures.PanelObjType, ByRef SigglCM As SampleSizeCalc.GEEColumnOfDataType, ByRef CtrlCM As SampleSizeCalc.GEEColumnOfDataType, ByRef frm As PASS_2025.SpreadsheetFrm, ByRef EndFlag As Integer, ByRef ErrMsg As String)

		' ReadColumn only reads these flags, so they must be set before it runs.
		SigglCM.DataRangeFlag = 1	' make sure to check that the data in the columns is between 0 and 1
		CtrlCM.DataRangeFlag = 1
		Do

			Dim CompVar As String = UCase(Trim(VarList(CompNum).ValueArray(0)))
			Dim CtrlVar As String = UCase(Trim(VarList(TrmNum).ValueArray(0)))
			Call ReadColumn(CompVar, frm, SigglCM)
			If SigglCM.ErrFlag = 1 Then
				' The message from ReadColumn is replaced by one that names which column failed.
				ErrMsg = StringTable.GetString(2019820)                                          ' Terminate with error message
				EndFlag = 1
				Exit Sub
			End If
			Call ReadColumn(CtrlVar, frm, CtrlCM)
			If CtrlCM.ErrFlag = 1 Then
				ErrMsg = StringTable.GetString(2041317)
				EndFlag = 1
				Exit Sub
			End If

			' So now both column of data have been extracted ...
			' check that they both have the same number of values
			If CtrlCM.NumValues <> SigglCM.NumValues Then
				EndFlag = 1
				ErrMsg = StringTable.GetString(2040155)
				Exit Sub
			End If
			If SigglCM.NumValues = 0 Then
				EndFlag = 1
				ErrMsg = StringTable.GetString(2040194)
				Exit Sub
			End If
			If CtrlCM.NumValues = 0 Then
				EndFlag = 1
				ErrMsg = StringTable.GetString(2040256)

				Exit Sub
			End If


			Exit Do
		Loop ' end loop for checks

	End Sub

	''' <summary>
	''' Power for a given N: ZZ = sqrt(N*DiffSlope^2/RS) - z. Here z is the critical value for
	''' Alpha, and RS is the variance factor built from the Q and Rho matrices.
	''' </summary>
	Private Sub CalcPower(ByRef Txx As SampleSizeCalc.GEEBinDetailType)

		' Alpha is divided by AltHypo + 1. E.g. Alpha = 0.05 gives a level of 0.975 when AltHypo =
		' 1 and 0.95 when AltHypo = 0.
		Dim Rho4 As Double = Txx.AltHypo + 1
		Dim V_P2, V_P1, YY As Double


		Do

			' calculate the logits of P2 and P1
			V_P2 = Logit(Txx.P21)
			V_P1 = Logit(Txx.P11)
			' DiffSlope is a log odds ratio. E.g. P11 = 0.5 and P21 = 0.75 give logits 0 and ln 3,
			' so DiffSlope ≈ 1.0986.
			Txx.DiffSlope = V_P2 - V_P1

			' Now calculate the quantity we need for Power ...
			Dim imi As Double
			imi = 1 - Txx.Alpha / Rho4
			YY = ApproximationMath.StandardNormalQuantile(imi)

			' On failure here the routine returns with Power and ActualPower unchanged.
			Call PanelCalculator.BuildRhoMatrix(Txx.Tm, Txx.Rhoo)

			If Txx.Rhoo.ErrFlag = 1 Then
				Txx.ErrMsg = Txx.Rhoo.ErrMsg
				Exit Sub
			End If

			Txx.ErrFlag = 1
			Call BuildQMatrices(Txx.Tm.M, Txx.Tm.Times, Txx.Qs)

			' P21's variance is weighted by 1 - Rbar and P11's by Rbar. The loop builds RR_AL =
			' sum of Qi and RR_VA = sum of Qij*Rho. E.g. InType 0 with an identity Rho and M = 3
			' gives RR_AL = 3 and RR_VA = 3.
			Dim RESTM As Double = (1 - Txx.Rbar) * Txx.P21 * (1 - Txx.P21) + Txx.Rbar * Txx.P11 * (1 - Txx.P11)
			Dim CTR As Integer = Txx.Tm.M
			Dim RR_AL As Double = 0.0
			Dim RR_VA As Double = 0.0
			For j As Integer = 1 To CTR
				RR_AL += Txx.Qs.Qi(j)
				For K As Integer = 1 To Txx.Tm.M
					RR_VA += Txx.Qs.Qij(j, K) * Txx.Rhoo.RhoMat(j, K)
				Next K
			Next j
			Dim RR As Double = RESTM * RR_VA
			Dim RS As Double
			' This product is 0 when Rbar, P11 or P21 equals 0 or 1, or when the Qi sum to 0. RS
			' is then 0 and the power step is skipped.
			Dim tmptm As Double = RR_AL * RR_AL * Txx.P11 * (1 - Txx.P11) * Txx.P21 * (1 - Txx.P21) * Txx.Rbar * (1 - Txx.Rbar)
			If tmptm > 0 Then RS = RR / tmptm Else RS = 0.0

			' Preset so that any early exit below reports ConstantKeyValue(9) instead of a power.
			Txx.ActualPower = ConstantTable2.ConstantKeyValue(9)
			Dim ZZ As Double
			If Not (RS > 0) Then Exit Do
			If Txx.Rbar > 0.0 And Txx.Rbar < 1.0 Then Else Exit Do
			ZZ = Math.Sqrt(Math.Abs(Txx.N * Txx.DiffSlope * Txx.DiffSlope / RS)) - YY
			Txx.ActualPower = ApproximationMath.StandardNormalCdf(ZZ)

			Exit Do
		Loop

		' Runs on every path past the Rhoo check, so Power can also receive the
		' ConstantKeyValue(9) marker.
		Txx.Power = Txx.ActualPower

	End Sub

	' Logit of a proportion: Log[x/(1-x)]
	' Values at or beyond 0 and 1 are replaced by values just inside the range.

	Private Function Logit(ByVal X As Double) As Double

		Dim P1 As Double = ConstantTable2.ConstantKeyValue(100)
		Dim P2 As Double = ConstantTable2.ConstantKeyValue(62)


		' Each out-of-range X calls Logit again with key 62 or 100, so those keys must lie
		' strictly between 0 and 1 or the recursion never ends. E.g. X = 0.75 gives ln 3 ≈ 1.0986.
		If X <= 0 Then
			Logit = Logit(P2)
			Exit Function
		End If
		If X >= 1 Then
			Logit = Logit(P1)
		Else											' 0 < X < 1
			Dim y As Double = X / (1 - X)
			Logit = Math.Log(y)
		End If

	End Function

	''' <summary>
	''' Sample size for a target Power: N = (z_alpha + z_power)^2*RS/DiffSlope^2, rounded up. The
	''' power reached at that whole N is stored in ActualPower.
	''' </summary>
	Private Sub CalcSampleSize(ByRef Txx As SampleSizeCalc.GEEBinDetailType)

		Dim x1 As Double
		Dim x2 As Double
		Dim Tmp As Double
		Dim ZZ As Double
		Dim V2 As Double
		Dim V1 As Double
		Dim Rho4 As Double
		Dim ctr As Integer
		Dim j As Integer

		Rho4 = Txx.AltHypo + 1

		Do

			Tmp = 1 - Txx.Alpha / Rho4
			ZZ = ApproximationMath.StandardNormalQuantile(Tmp)

			Call PanelCalculator.BuildRhoMatrix(Txx.Tm, Txx.Rhoo)
			If Txx.Rhoo.ErrFlag = 1 Then
				Txx.ErrMsg = Txx.Rhoo.ErrMsg
				Exit Sub
			End If

			V2 = Logit(Txx.P21)
			V1 = Logit(Txx.P11)
			Txx.DiffSlope = V2 - V1
			Txx.ErrFlag = 1
			x1 = ApproximationMath.StandardNormalQuantile(Txx.Power)
			Call BuildQMatrices(Txx.Tm.M, Txx.Tm.Times, Txx.Qs)

			Dim RESTM As Double = (1 - Txx.Rbar) * Txx.P21 * (1 - Txx.P21) + Txx.Rbar * Txx.P11 * (1 - Txx.P11)
			ctr = Txx.Tm.M
			Dim RR_AL As Double = 0.0
			Dim RR_VA As Double = 0.0
			For j = 1 To ctr
				RR_AL += Txx.Qs.Qi(j)
				For K As Integer = 1 To Txx.Tm.M
					RR_VA += Txx.Qs.Qij(j, K) * Txx.Rhoo.RhoMat(j, K)
				Next K
			Next j
			Dim RR As Double = RESTM * RR_VA
			Dim RS As Double
			Dim tmptm As Double = RR_AL * RR_AL * Txx.P11 * (1 - Txx.P11) * Txx.P21 * (1 - Txx.P21) * Txx.Rbar * (1 - Txx.Rbar)
			If tmptm > 0 Then RS = RR / tmptm Else RS = 0.0

			' These resets come before the early exits. A zero RS, an Rbar outside (0, 1) or equal
			' proportions therefore end with N = 0 and ActualPower = 0. A Rhoo failure returns
			' earlier and leaves N as it was.
			Txx.N = 0
			Txx.ActualPower = 0.0
			If Not (RS > 0) Then Exit Sub
			If Txx.Rbar > 0.0 And Txx.Rbar < 1.0 Then Else Exit Sub

			' E.g. ZZ = 1.96, x1 = 0.84, RS = 4 and DiffSlope = 1.0986 give x2 = 2.8^2*4 = 31.36.
			' NExact = 31.36/1.2069 ≈ 25.98, so N = 26.
			x2 = (ZZ + x1) * (ZZ + x1) * RS
			' V2 is reused here to hold DiffSlope^2, which is 0 when P11 = P21.
			V2 = Txx.DiffSlope * Txx.DiffSlope

			If Not (V2 > 0) Then Exit Sub
			Txx.NExact = x2 / V2
			' When NExact exceeds Integer.MaxValue, N stays 0 and ActualPower stays 0.
			If Txx.NExact > Integer.MaxValue Then Exit Sub
			Txx.N = CInt(Math.Ceiling(Txx.NExact))

			Tmp = Txx.N * Txx.DiffSlope * Txx.DiffSlope
			If RS > 0.0 Then Else Exit Sub
			' Power is recomputed at the rounded N, so ActualPower can sit slightly above the
			' target.
			Dim ZP As Double = Math.Sqrt(Math.Abs(Tmp / RS)) - ZZ
			Txx.ActualPower = ApproximationMath.StandardNormalCdf(ZP)

			Exit Do
		Loop


	End Sub

	'******************************************************************************
	'
	'	BuildQMatrices()
	'
	'	Determines which Qij() algorithm to use from the user's inputs.
	'
	'*******************************************************************************
	Private Sub BuildQMatrices(ByVal M As Integer, ByRef Times() As Double, ByRef Qs As SampleSizeCalc.GeeQType)

		Dim Inst As Integer = Qs.InType


		' For InType 1 to 6, Qi, Qij and PmIndex are rebuilt with 1-based indexes. ImMm picks the
		' initial times (0), the remaining times (1) or a blend of both (2). Any other InType, or
		' an ImMm outside 0 to 2, leaves Qs unchanged.
		Select Case Inst
			Case 0
				' HERE fills Qij without resizing it, so this ReDim must stay ahead of the jump.
				' InType 0 sets every Qi and Qij to 1 and every PmIndex to 0.
				ReDim Qs.Qij(M, M)
				GoTo HERE


			Case 1			' Compound Symmetric
				ReDim Qs.Qij(M, M)
				ReDim Qs.PmIndex(M)
				ReDim Qs.Qi(M)
				' ImMm is overwritten here and at HERE, so a later call sees 1 whatever the caller
				' set.
				Qs.ImMm = 1
				For i As Integer = 1 To M
					Qs.PmIndex(i) = Qs.QValue
					' Unlike the other models, every Qij equals Qi, off the diagonal too. E.g.
					' QValue = 0.2 gives Qi = 0.8 and every Qij = 0.8.
					Qs.Qi(i) = 1 - Qs.QValue / 1.0
					For j As Integer = 1 To M
						Qs.Qij(i, j) = Qs.Qi(i)
					Next j
				Next i


			Case 2			' Antedependence
				Select Case Qs.ImMm
					Case 0			' Initial M Times
						' Antedependence, AR(1) and Exponential resize and refill their PMi
						' argument, so Qs.PMi_IM or Qs.PMi_MM ends up holding one value per time.
						CalcAntedependenceInitial(M, Times, Qs.FirstIM, Qs.LastIM, Qs.PMi_IM, Qs.PmIndex, Qs.Qi, Qs.Qij)

					Case 1			' Remaining Times
						CalcAntedependenceRemaining(M, Times, Qs.FirstMM, Qs.LastMM, Qs.PMi_MM, Qs.PmIndex, Qs.Qi, Qs.Qij)

					Case 2			' Both Initial M Times and Remaining Times
						Dim PMi_IM(M) As Double
						Dim Qi_IM(M) As Double
						Dim Qij_IM(M, M) As Double
						Dim PMi_MM(M) As Double
						Dim Qi_MM(M) As Double
						Dim Qij_MM(M, M) As Double
						' Temporary arrays keep the two fits apart until they are blended. PmIndex
						' is then recomputed from the blended Qi.
						CalcAntedependenceInitial(M, Times, Qs.FirstIM, Qs.LastIM, Qs.PMi_IM, PMi_IM, Qi_IM, Qij_IM)
						CalcAntedependenceRemaining(M, Times, Qs.FirstMM, Qs.LastMM, Qs.PMi_MM, PMi_MM, Qi_MM, Qij_MM)
						ReDim Qs.Qi(M)
						ReDim Qs.PmIndex(M)
						' Weight goes to the initial-times fit and 1 - Weight to the
						' remaining-times fit. E.g. Weight = 0.25 with Qi values 0.8 and 0.6 gives
						' 0.25*0.8 + 0.75*0.6 = 0.65, and PmIndex = 0.35.
						Dim A As Double = Qs.Weight / 1.0
						Dim B As Double = 1.0 - A
						For i As Integer = 1 To M
							Qs.Qi(i) = A * Qi_IM(i) + B * Qi_MM(i)
							Qs.PmIndex(i) = (1 - Qs.Qi(i)) * 1.0
						Next i
						ReDim Qs.Qij(M, M)
						For i As Integer = 1 To M
							For j As Integer = 1 To M
								Qs.Qij(i, j) = A * Qij_IM(i, j) + B * Qij_MM(i, j)
							Next j
						Next i

				End Select


			Case 3			' AR(1)
				Select Case Qs.ImMm
					Case 0			' Initial M Times
						CalcAR1(M, Qs.CMP_IM, Qs.CTm_IM, Times, Qs.PMi_IM, Qs.PmIndex, Qs.Qi, Qs.Qij)

					Case 1			' Remaining Times
						CalcAR1(M, Qs.CMP_MM, Qs.CTm_MM, Times, Qs.PMi_MM, Qs.PmIndex, Qs.Qi, Qs.Qij)

					Case 2			' Both Initial M Times and Remaining Times
						Dim PMi_IM(M) As Double
						Dim Qi_IM(M) As Double
						Dim Qij_IM(M, M) As Double
						Dim PMi_MM(M) As Double
						Dim Qi_MM(M) As Double
						Dim Qij_MM(M, M) As Double
						CalcAR1(M, Qs.CMP_IM, Qs.CTm_IM, Times, Qs.PMi_IM, PMi_IM, Qi_IM, Qij_IM)
						CalcAR1(M, Qs.CMP_MM, Qs.CTm_MM, Times, Qs.PMi_MM, PMi_MM, Qi_MM, Qij_MM)
						ReDim Qs.Qi(M)
						ReDim Qs.PmIndex(M)
						Dim A As Double = Qs.Weight / 1.0
						Dim B As Double = 1.0 - A
						For i As Integer = 1 To M
							Qs.Qi(i) = A * Qi_IM(i) + B * Qi_MM(i)
							Qs.PmIndex(i) = (1 - Qs.Qi(i)) * 1.0
						Next i
						ReDim Qs.Qij(M, M)
						For i As Integer = 1 To M
							For j As Integer = 1 To M
								Qs.Qij(i, j) = A * Qij_IM(i, j) + B * Qij_MM(i, j)
							Next j
						Next i

				End Select


			Case 4			' Exponential
				Select Case Qs.ImMm
					Case 0			' Initial M Times
						CalcExponential(M, Qs.CMP_IM, Qs.CTm_IM, Times, Qs.PMi_IM, Qs.PmIndex, Qs.Qi, Qs.Qij)

					Case 1			' Remaining Times
						CalcExponential(M, Qs.CMP_MM, Qs.CTm_MM, Times, Qs.PMi_MM, Qs.PmIndex, Qs.Qi, Qs.Qij)

					Case 2			' Both Initial M Times And Remaining Times
						Dim PMi_IM(M) As Double
						Dim Qi_IM(M) As Double
						Dim Qij_IM(M, M) As Double
						Dim PMi_MM(M) As Double
						Dim Qi_MM(M) As Double
						Dim Qij_MM(M, M) As Double
						CalcExponential(M, Qs.CMP_IM, Qs.CTm_IM, Times, Qs.PMi_IM, PMi_IM, Qi_IM, Qij_IM)
						CalcExponential(M, Qs.CMP_MM, Qs.CTm_MM, Times, Qs.PMi_MM, PMi_MM, Qi_MM, Qij_MM)
						ReDim Qs.Qi(M)
						ReDim Qs.PmIndex(M)
						Dim A As Double = Qs.Weight / 1.0
						Dim B As Double = 1.0 - A
						For i As Integer = 1 To M
							Qs.Qi(i) = A * Qi_IM(i) + B * Qi_MM(i)
							Qs.PmIndex(i) = (1 - Qs.Qi(i)) * 1.0
						Next i
						ReDim Qs.Qij(M, M)
						For i As Integer = 1 To M
							For j As Integer = 1 To M
								Qs.Qij(i, j) = A * Qij_IM(i, j) + B * Qij_MM(i, j)
							Next j
						Next i

				End Select


			Case 5			' Exchangeable-Antedependence
				Select Case Qs.ImMm
					Case 0			' Initial M Times Only
						CalcExchangeableInitial(M, Qs.NQiIMs, Qs.PMi_IM, Qs.PmIndex, Qs.Qi, Qs.Qij)

					Case 1			' Remaining Times Only
						CalcExchangeableRemaining(M, Qs.NQiMMs, Qs.PMi_MM, Qs.PmIndex, Qs.Qi, Qs.Qij)

					Case 2			' Initial M Times and Remaining Times
						Dim QTmpI(M) As Double
						Dim QTmpM(M) As Double
						Dim PTmpI(M) As Double
						Dim PTmpM(M) As Double
						Dim QijTmpI(M, M) As Double
						Dim QijTmpM(M, M) As Double
						' The exchangeable routines only read PMi_IM and PMi_MM, so Qs keeps those
						' inputs.
						CalcExchangeableInitial(M, Qs.NQiIMs, Qs.PMi_IM, PTmpI, QTmpI, QijTmpI)
						CalcExchangeableRemaining(M, Qs.NQiMMs, Qs.PMi_MM, PTmpM, QTmpM, QijTmpM)

						ReDim Qs.Qi(M)
						ReDim Qs.PmIndex(M)
						Dim A As Double = Qs.Weight / 1.0
						Dim B As Double = 1.0 - A
						For i As Integer = 1 To M
							Qs.Qi(i) = A * QTmpI(i) + B * QTmpM(i)
							Qs.PmIndex(i) = (1.0 - Qs.Qi(i)) * 1.0
						Next i

						ReDim Qs.Qij(M, M)
						For i As Integer = 1 To M
							For j As Integer = 1 To M
								Qs.Qij(i, j) = A * QijTmpI(i, j) + B * QijTmpM(i, j)
							Next j
						Next i

				End Select


			Case 6			' Early-Exchangeable Antedependence
				Select Case Qs.ImMm
					Case 0			' Initial M Times Only
						CalcExchangeableInitial(M, Qs.NQiIMs, Qs.PMi_IM, Qs.PmIndex, Qs.Qi, Qs.Qij)

					Case 1			' Remaining Times Only
						CalcExchangeableRemaining(M, Qs.NQiMMs, Qs.PMi_MM, Qs.PmIndex, Qs.Qi, Qs.Qij)

					Case 2			' Initial M Times and Remaining Times
						Dim QTmpI(M) As Double
						Dim QTmpM(M) As Double
						Dim PTmpI(M) As Double
						Dim PTmpM(M) As Double
						Dim QijTmpI(M, M) As Double
						Dim QijTmpM(M, M) As Double
						CalcExchangeableInitial(M, Qs.NQiIMs, Qs.PMi_IM, PTmpI, QTmpI, QijTmpI)
						CalcExchangeableRemaining(M, Qs.NQiMMs, Qs.PMi_MM, PTmpM, QTmpM, QijTmpM)

						ReDim Qs.Qi(M)
						ReDim Qs.PmIndex(M)
						Dim A As Double = Qs.Weight / 1.0
						Dim B As Double = 1.0 - A
						For i As Integer = 1 To M
							Qs.Qi(i) = A * QTmpI(i) + B * QTmpM(i)
							Qs.PmIndex(i) = (1.0 - Qs.Qi(i)) * 1.0
						Next i

						ReDim Qs.Qij(M, M)
						For i As Integer = 1 To M
							For j As Integer = 1 To M
								Qs.Qij(i, j) = A * QijTmpI(i, j) + B * QijTmpM(i, j)
							Next j
						Next i

				End Select


			Case 7			' Independence
				GoTo Independence
		End Select
		Exit Sub

HERE:
		ReDim Qs.PmIndex(M)
		ReDim Qs.Qi(M)
		Qs.ImMm = 1
		For i As Integer = 1 To M
			Qs.PmIndex(i) = 0.0
			Qs.Qi(i) = 1.0
			For j As Integer = 1 To M
				Qs.Qij(i, j) = 1.0
			Next j
		Next i

		Exit Sub

		' Independence

Independence:
		ReDim Qs.Qi(M)
		ReDim Qs.PmIndex(M)
		For i As Integer = 1 To M
			' Independence reads Qs.Qij as input and does not resize it, so its diagonal must
			' already hold M values before this call.
			Qs.Qi(i) = Qs.Qij(i, i)
			Qs.PmIndex(i) = (1 - Qs.Qi(i)) * 1.0
		Next i
		Exit Sub

	End Sub

	'******************************************************************************
	'
	'	CalcExchangeableInitial()
	'
	'	Computes cut-point probabilities, complementary probabilities Qi() and
	'	their products Qij() for the exchangeable models from the initial times.
	'
	'	Arguments:
	'	----------
	'	M        : Dimension of the correlation matrix;
	'	NQiIMs   : Number of distinct Qi()'s determined by the inputs;
	'	PMi_IM   : The set of averaged cut-point probabilities (input);
	'	PMi      : The set of computed cut-point probabilities (output);
	'	Qi       : The set of complementary cut-point probabilities;
	'	Qij      : Matrix of product of complementary cut-point probs.
	'
	'*******************************************************************************
	Private Sub CalcExchangeableInitial(ByVal M As Integer, ByRef NQiIMs As Integer, ByRef PMi_IM() As Double, ByRef PMi() As Double, ByRef Qi() As Double, ByRef Qij(,) As Double)

		Dim i As Integer
		Dim I1, J1 As Integer


		ReDim Qi(M)
		ReDim PMi(M)
		ReDim Qij(M, M)
		Do
			For i = 1 To M
				' For i beyond NQiIMs the last given value repeats, so NQiIMs must be at least 1.
				' E.g. NQiIMs = 2 and M = 4 give PMi = (p1, p2, p2, p2).
				If i <= NQiIMs Then
					PMi(i) = PMi_IM(i)
				Else
					PMi(i) = PMi_IM(NQiIMs)
				End If
				Qi(i) = (1.0 - PMi(i)) / 1.0
			Next i
			For I1 = 1 To M
				For J1 = 1 To M
					' Off the diagonal the two complements multiply, as for independent events.
					If I1 = J1 Then
						Qij(I1, J1) = Qi(I1)
					Else
						Qij(I1, J1) = Qi(I1) * Qi(J1)
					End If
				Next J1
			Next I1
			Exit Do
		Loop
	End Sub

	'******************************************************************************
	'
	'	CalcExchangeableRemaining()
	'
	'	Computes cut-point probabilities, complementary probabilities Qi() and
	'	their products Qij() for the exchangeable models from the remaining times.
	'
	'	Arguments:
	'	----------
	'	M        : Dimension of the correlation matrix;
	'	NQiMMs   : Number of distinct Qi()'s determined by the inputs;
	'	PMi_MM   : The set of averaged cut-point probabilities (input);
	'	PMi      : The set of computed cut-point probabilities (output);
	'	Qi       : The set of complementary cut-point probabilities;
	'	Qij      : Matrix of product of complementary cut-point probs.
	'
	'*******************************************************************************
	Private Sub CalcExchangeableRemaining(ByVal M As Integer, ByRef NQiMMs As Integer, ByRef PMi_MM() As Double, ByRef PMi() As Double, ByRef Qi() As Double, ByRef Qij(,) As Double)

		Dim i As Integer
		Dim idx As Integer
		Dim I1, J1 As Integer

		ReDim Qi(M)
		ReDim PMi(M)
		ReDim Qij(M, M)
		Do
			For i = 1 To M
				' For i beyond NQiMMs the last given value repeats, so NQiMMs must be at least 1.
				If i <= NQiMMs Then
					PMi(i) = PMi_MM(i)
				Else
					PMi(i) = PMi_MM(NQiMMs)
				End If
				Qi(i) = 1.0 - PMi(i)
			Next i
			For I1 = 1 To M
				For J1 = 1 To M
					' Qij takes the Qi of the higher index, so a pair counts only the later of its
					' two times.
					idx = NumericHelpers.MaxIntValue(I1, J1)
					Qij(I1, J1) = Qi(idx)
				Next J1
			Next I1
			Exit Do
		Loop

	End Sub

	'******************************************************************************
	'
	'	CalcExponential()
	'
	'	Computes cut-point probabilities, Qi(), and their products, Qij(), by
	'	linear interpolation between the complete time points.
	'
	'	Arguments:
	'	----------
	'	M          : Dimension of the correlation matrix;
	'	CMP_IM     : Set of complete cut-point probs;
	'	CTm_IM     : Set of complete times from which CMP_IM computed;
	'	Times      : Complete set of M observed time points read in by user;
	'	PMi_IM     : Set of interpolated cut-point probs (output);
	'	PMi        : Set of computed cut-point probs;
	'	Qi         : Complementary cutpoint probabilities;
	'	Qij        : Products of complementary cutpoint probs.
	'
	'*******************************************************************************
	Private Sub CalcExponential(ByVal M As Integer, ByRef CMP_IM As SampleSizeCalc.GEEColumnOfDataType, ByRef CTm_IM As SampleSizeCalc.GEEColumnOfDataType, ByRef Times() As Double, ByRef PMi_IM() As Double, ByRef PMi() As Double, ByRef Qi() As Double, ByRef Qij(,) As Double)

		Dim Tr_I As Double
		Dim i, j As Integer
		Dim l As Integer
		Dim t As Integer

		Dim X1 As Double
		Dim y1 As Double
		Dim slope As Double

		ReDim PMi_IM(M)
		ReDim PMi(M)
		ReDim Qi(M)
		ReDim Qij(M, M)

		Do

			For t = 1 To M
				' CTm_IM must be ascending with at least two values. A time outside the
				' first-to-last range keeps PMi = 0, so its Qi = 1. E.g. complete times 0 and 10
				' with probabilities 0.1 and 0.3 give 0.2 at time 5.
				For l = 1 To CTm_IM.NumValues - 1
					If CTm_IM.Values(l) <= Times(t) AndAlso Times(t) <= CTm_IM.Values(l + 1) Then
						X1 = CMP_IM.Values(l + 1) - CMP_IM.Values(l)
						y1 = CTm_IM.Values(l + 1) - CTm_IM.Values(l)
						' Two equal complete times give slope 0, so PMi takes the lower point's
						' value.
						If y1 <> 0.0 Then slope = X1 / y1 Else slope = 0.0
						Tr_I = CMP_IM.Values(l) - slope * CTm_IM.Values(l)    ' This is the intercept

						PMi(t) = Tr_I + slope * Times(t)
						PMi_IM(t) = PMi(t)
						' The first bracketing interval wins, so a time equal to an inner complete
						' time uses the interval below it; both intervals give the same value.
						Exit For
					End If
				Next l
			Next t

			For i = 1 To M
				Qi(i) = 1.0 - PMi(i)

			Next i

			For i = 1 To M

				For j = 1 To M
					If (i = j) Then
						Qij(i, j) = Qi(i)
					Else
						Qij(i, j) = Qi(i) * Qi(j)
					End If

				Next j
			Next i
			Exit Do
		Loop

	End Sub

	'******************************************************************************
	'
	'	CalcAR1()
	'
	'	Computes cut-point probabilities and co-occurrences for independent-attribute
	'	correlation matrix for extrapolation of AR(1) model.
	'
	'	Arguments:
	'	----------
	'	M          : Dimension of the column of M-variates;
	'	CMP_IM     : Set of complete cut-point probs;
	'	CTm_IM     : Set of complete times from which CMP_IM computed;
	'	Times      : Complete set of M observed time points read in by user;
	'	PMi_IM     : Set of cut-point probs found for the times (output);
	'	PMi        : Set of computed cut-point probs;
	'	Qi         : Complementary cut-point probabilities for time r=i;
	'	Qij        : Product of complementary cut-point probs. for
	'				  times r=i and s=j.
	'
	'*******************************************************************************

	Private Sub CalcAR1(ByVal M As Integer, ByRef CMP_IM As SampleSizeCalc.GEEColumnOfDataType, ByRef _
			CTm_IM As SampleSizeCalc.GEEColumnOfDataType, ByRef Times() As Double, ByRef PMi_IM() As Double, ByRef _
			PMi() As Double, ByRef Qi() As Double, ByRef Qij(,) As Double)

		Dim i, j As Integer
		Dim l, t As Integer

		ReDim PMi_IM(M)
		ReDim Qij(M, M)
		ReDim Qi(M)
		ReDim PMi(M)

		Do

			For t = 1 To M
				' Each time takes the probability of the first complete time at or after it, with
				' CTm_IM ascending. E.g. complete times 2, 4, 6 with 0.1, 0.2, 0.3 give 0.2 at
				' time 3. A time after 6 keeps PMi = 0 and Qi = 1.
				For l = 1 To CTm_IM.NumValues
					If Times(t) <= CTm_IM.Values(l) Then
						PMi(t) = CMP_IM.Values(l)
						PMi_IM(t) = PMi(t)
						Exit For
					End If
				Next l
			Next t

			For i = 1 To M
				Qi(i) = 1.0 - PMi(i)

			Next i

			For i = 1 To M

				For j = 1 To M
					If (i = j) Then
						Qij(i, j) = Qi(i)
					Else
						Qij(i, j) = Qi(i) * Qi(j)
					End If

				Next j
			Next i
			Exit Do
		Loop

	End Sub

	'******************************************************************************
	'
	'	CalcAntedependenceInitial()
	'
	'	Computes cut-point probabilities and co-occurrences for independent-attribute
	'	correlation matrix for extrapolation of Antedependence model.
	'
	'	Arguments:
	'	----------
	'	M         : Dimension of the column of M-variates;
	'	Times     : Complete set of M observed time points read in by user;
	'	FirstIM   : Value of first time from which P_i's were determined initially;
	'	LastIM    : Value of last time from which P_i's were determined initially;
	'	PMi_IM    : Set of extrapolated P_i's (output);
	'	PMi       : Set of computed cut-point probabilities;
	'	Qi        : Complementary cut-point probabilities for times i=1,...,M;
	'	Qij       : Products of complementary cut-point probabilities for i=1,...,M.
	'
	'*******************************************************************************
	Private Sub CalcAntedependenceInitial(ByVal M As Integer, ByRef Times() As Double, ByRef FirstIM As _
				Double, ByRef LastIM As Double, ByRef PMi_IM() As Double, ByRef PMi() As Double, ByRef _
				Qi() As Double, ByRef Qij(,) As Double)

		ReDim PMi_IM(M)

		Do
			Dim x, y As Double
			Dim t As Integer

			' The line passes through FirstIM at time 0 and LastIM at time 1, so PMi(t) = FirstIM
			' + (LastIM - FirstIM)*Times(t). E.g. 0.1 and 0.3 give 0.2 at time 0.5 and 0.5 at time
			' 2.
			x = (LastIM - FirstIM) / 1.0
			y = LastIM - x * 1.0
			ReDim Qi(M)
			ReDim PMi(M)
			ReDim Qij(M, M)

			If (LastIM = FirstIM) Then
				For l As Integer = 1 To M
					PMi_IM(l) = LastIM
					PMi(l) = LastIM
				Next l
			Else
				For t = 1 To M
					PMi_IM(t) = y + x * Times(t)
					PMi(t) = PMi_IM(t)
				Next t
			End If


			For l As Integer = 1 To M
				Qi(l) = (1.0 - PMi(l)) / 1.0
			Next l

			For i As Integer = 1 To M
				For j As Integer = 1 To M
					If (i = j) Then
						Qij(i, j) = Qi(i)
					Else
						Qij(i, j) = Qi(i) * Qi(j)
					End If
				Next j
			Next i
			Exit Do
		Loop

	End Sub

	'******************************************************************************
	'
	'	CalcAntedependenceRemaining()
	'
	'	Computes cut-point probabilities and co-occurrences for the remaining times
	'	of the Antedependence model.
	'
	'	Arguments:
	'	----------
	'	M         : Dimension of the column of M-variates;
	'	Times     : Complete set of M observed time points read in by user;
	'	FirstMM   : Value of first time of the remaining times;
	'	LastMM    : Value of last time of the remaining times;
	'	PMi_MM    : Set of extrapolated P_i's (output);
	'	PMi       : Set of computed cut-point probabilities;
	'	Qi        : Complementary cut-point probabilities for times i=1,...,M;
	'	Qij       : Complementary cut-point probability of the later time of i and j.
	'
	'*******************************************************************************
	Private Sub CalcAntedependenceRemaining(ByVal M As Integer, ByRef Times() As Double, ByRef FirstMM As _
				Double, ByRef LastMM As Double, ByRef PMi_MM() As Double, ByRef PMi() As Double, ByRef _
				Qi() As Double, ByRef Qij(,) As Double)

		ReDim PMi_MM(M)

		Do
			Dim x, y As Double
			Dim t As Integer
			Dim idx As Integer

			' Same line as the initial-times case, through FirstMM at time 0 and LastMM at time 1.
			x = (LastMM - FirstMM) / 1.0
			y = LastMM - x * 1.0
			ReDim PMi(M)
			ReDim Qi(M)
			ReDim Qij(M, M)

			If (LastMM = FirstMM) Then
				For l As Integer = 1 To M
					PMi_MM(l) = LastMM
					PMi(l) = LastMM
				Next l
			Else
				For t = 1 To M
					PMi_MM(t) = y + x * Times(t)
					PMi(t) = PMi_MM(t)
				Next t
			End If


			For l As Integer = 1 To M
				Qi(l) = (1.0 - PMi(l)) / 1.0
			Next l

			For i As Integer = 1 To M
				For j As Integer = 1 To M
					idx = NumericHelpers.MaxIntValue(i, j)
					Qij(i, j) = Qi(idx)
				Next j
			Next i
			Exit Do
		Loop

	End Sub

	''' <summary>
	''' Applies transform Mth to Xi and returns the result in Yi. Additive and multiplicative
	''' results at or beyond 0 or 1 are replaced by keys 29 or 96, and Xi is rewritten to the input
	''' that gives that Yi. Err is 1 for the low bound, 2 for the high bound, otherwise 0. An Mth
	''' outside 0 to 3 leaves Yi unchanged.
	''' </summary>
	Private Sub TransformProportion(ByRef Mth As Integer, ByRef Xi As Double, ByRef Yi As Double, ByRef Constant As Double, ByRef Err As Integer)
		Err = 0
		' The ConstantKeyValue(9) marker passes through untouched, with Err = 0.
		If Xi = ConstantTable2.ConstantKeyValue(9) Then
			Yi = ConstantTable2.ConstantKeyValue(9)
			Exit Sub
		End If
		Select Case Mth
			Case 0   ' None
				Yi = Xi

			Case 1   ' Additive
				Yi = Xi + Constant
				If Yi <= 0.0 Then
					Yi = ConstantTable2.ConstantKeyValue(29)
					Xi = Yi - Constant
					Err = 1
				End If
				If Yi >= 1.0 Then
					Yi = ConstantTable2.ConstantKeyValue(96)
					Xi = Yi - Constant
					Err = 2
				End If

			Case 2   ' Multiplicative
				Yi = Xi * Constant
				If Yi <= 0.0 Then
					Yi = ConstantTable2.ConstantKeyValue(29)
					Xi = Yi / Constant
					Err = 1
				End If
				If Yi >= 1.0 Then
					Yi = ConstantTable2.ConstantKeyValue(96)
					Xi = Yi / Constant
					Err = 2
				End If

			Case 3   ' Proportional-odds
				' The odds of Xi are multiplied by Constant and turned back into a proportion.
				' E.g. Xi = 0.5 and Constant = 2 give odds of 2, so Yi = 2/3 ≈ 0.667.
				Yi = Xi * Constant / (1.0 - Xi)
				Yi = Yi / (1.0 + Yi)
		End Select


	End Sub

End Module
