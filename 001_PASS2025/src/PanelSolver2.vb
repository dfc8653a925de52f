''' <summary>
''' Computes group sizes for a two-group comparison of rates. LoadDetailRow fills a
''' PowerTypes.VEDetailType from one column of a Temp matrix. It derives the rates P11 and P10 from
''' H1 and H0 according to VEinput, and turns the raw N1 and N2 into sizes according to UseR.
''' ComputeTrialPower turns a filled record into a normal-approximation power and its complement.
''' SolveGroup1Size and SolveGroup2Size each solve for one group's size by calling ComputeTrialPower
''' on a deep copy of the record, first widening an upper bound and then bisecting, and then hand
''' the working copy back to the caller. CopySelectedLabels is a separate helper that gathers labels
''' by index.
''' </summary>
Module PanelSolver2
	Private Enum PanelField
		H1 = 1
		Phase2
		Phase3
		Phase4
		N1
		Phase5
		H0
		Test
	End Enum
	''' <summary>
	''' Explicit values are not in declaration order, and implicit members continue from the
	''' previous one, so Step is 3, P0 7, Count 8, Mode 9, Offset 18 and Bias 22.
	''' </summary>
	Private Enum DetailField
		Start = 1
		N1
		[Step]
		Limit = 6
		P0
		Count
		Mode
		Scale = 5
		Gain = 17
		Offset
		Ratio = 21
		Bias
		Cutoff = 24
	End Enum
	''' <summary>
	''' Copies labels(indices(i)) into selected in the order of indices and returns the count
	''' through total. selected is reallocated, so its earlier contents are lost. An index outside
	''' labels raises an exception.
	''' </summary>
	Private Sub CopySelectedLabels(ByRef indices() As Integer, ByRef labels() As String, ByRef selected() As String, ByRef total As Integer)
		Dim i As Integer
		total = indices.Count
		ReDim selected(0 To total - ConstantTable2.ConstantHashValue(1))
		For i = ConstantTable2.ConstantHashValue(0) To total - ConstantTable2.ConstantHashValue(1)
			selected(i) = labels(indices(i))
		Next i
	End Sub
	''' <summary>
	''' Reads P2, Alpha, Power, H1, H0, N1 and N2 from column dcount of Temp, at the row indices
	''' given by ConstantTable2. twop and clow are only reset here. Each early exit below returns
	''' before N1 and N2 are read, so callers must check P11 and P10 for the missing marker.
	''' </summary>
	Private Sub LoadDetailRow(ByRef twop As Integer, ByRef clow As Integer, ByRef dcount As Integer, ByRef cv As Double, ByRef dv As Double, ByRef xvdet As PowerTypes.VEDetailType, ByRef Temp As Double(,), ByRef xv As PowerTypes.VEType)
		Dim aa, n1Value, n2Value As Double
		Dim VEinput As Integer
		twop = ConstantTable2.ConstantHashValue(0)
		clow = ConstantTable2.ConstantHashValue(0)
		xvdet.Finish = ConstantTable2.ConstantHashValue(0)
		xvdet.iter = ConstantTable2.ConstantHashValue(0)
		xvdet.VEinput = xv.VEinput
		xvdet.P2 = Temp(ConstantTable2.ConstantHashValue(2), dcount)
		xvdet.Alpha = Temp(ConstantTable2.ConstantHashValue(12), dcount)
		xvdet.Power = Temp(ConstantTable2.ConstantHashValue(7), dcount)
		xvdet.Beta = ConstantTable2.ConstantKeyValue(0) - xvdet.Power
		xvdet.H1 = Temp(ConstantTable2.ConstantHashValue(1), dcount)
		xvdet.H0 = Temp(ConstantTable2.ConstantHashValue(6), dcount)
		xvdet.UseR = xv.UseR
		VEinput = xvdet.VEinput
		' With VEinput 0, H1 and H0 are VE values, and each rate is (ConstantKeyValue(0) - VE) *
		' P2. With VEinput equal to ConstantHashValue(1), they are rates, and VE is found by
		' inverting that formula. Any other VEinput skips both branches.
		If VEinput = 0 Then
			' A missing H1 passes the marker to P11 and VE1 and returns without setting Ecode,
			' unlike the range failures below.
			If xvdet.H1 = ConstantTable2.ConstantKeyValue(9) Then
				xvdet.P11 = ConstantTable2.ConstantKeyValue(9)
				xvdet.VE1 = ConstantTable2.ConstantKeyValue(9)
				Exit Sub
			End If
			xvdet.VE1 = xvdet.H1
			xvdet.P11 = (ConstantTable2.ConstantKeyValue(0) - xvdet.VE1) * xvdet.P2
			If xvdet.H0 = ConstantTable2.ConstantKeyValue(9) Then
				xvdet.P10 = ConstantTable2.ConstantKeyValue(9)
				xvdet.VE0 = ConstantTable2.ConstantKeyValue(9)
				Exit Sub
			End If
			xvdet.VE0 = xvdet.H0
			xvdet.P10 = (ConstantTable2.ConstantKeyValue(0) - xvdet.VE0) * xvdet.P2
			' Each rate must lie strictly between ConstantKeyValue(5) and ConstantKeyValue(0).
			' Otherwise the pair is marked missing and Ecode is set.
			If xvdet.P11 <= ConstantTable2.ConstantKeyValue(5) Or xvdet.P11 >= ConstantTable2.ConstantKeyValue(0) Then
				xvdet.P11 = ConstantTable2.ConstantKeyValue(9)
				xvdet.VE1 = ConstantTable2.ConstantKeyValue(9)
				xvdet.Ecode = ConstantTable2.ConstantHashValue(1)
				Exit Sub
			End If
			If xvdet.P10 <= ConstantTable2.ConstantKeyValue(5) Or xvdet.P10 >= ConstantTable2.ConstantKeyValue(0) Then
				xvdet.P10 = ConstantTable2.ConstantKeyValue(9)
				xvdet.VE0 = ConstantTable2.ConstantKeyValue(9)
				xvdet.Ecode = ConstantTable2.ConstantHashValue(1)
				Exit Sub
			End If
		ElseIf VEinput = ConstantTable2.ConstantHashValue(1) Then
			xvdet.P11 = xvdet.H1
			If xvdet.P11 <= ConstantTable2.ConstantKeyValue(5) Or xvdet.P11 >= ConstantTable2.ConstantKeyValue(0) Then
				xvdet.P11 = ConstantTable2.ConstantKeyValue(9)
				xvdet.VE1 = ConstantTable2.ConstantKeyValue(9)
				xvdet.Ecode = ConstantTable2.ConstantHashValue(1)
				Exit Sub
			End If
			xvdet.VE1 = ConstantTable2.ConstantKeyValue(0) - xvdet.P11 / xvdet.P2
			xvdet.P10 = xvdet.H0
			If xvdet.P10 <= ConstantTable2.ConstantKeyValue(5) Or xvdet.P10 >= ConstantTable2.ConstantKeyValue(0) Then
				xvdet.P10 = ConstantTable2.ConstantKeyValue(9)
				xvdet.VE0 = ConstantTable2.ConstantKeyValue(9)
				xvdet.Ecode = ConstantTable2.ConstantHashValue(1)
				Exit Sub
			End If
			xvdet.VE0 = ConstantTable2.ConstantKeyValue(0) - xvdet.P10 / xvdet.P2
		End If
		xvdet.N1 = Temp(ConstantTable2.ConstantHashValue(15), dcount)
		xvdet.N2 = Temp(ConstantTable2.ConstantHashValue(8), dcount)
		' Under UseR 0, N2 is an absolute size. Under 1, N2 multiplies the rounded N1: N1 20.4 and
		' N2 1.5 give 20 and 30 when 20 is above the floor. Under 2, rounded N1 is split into a
		' share N1*N2/ConstantKeyValue(10) and the remainder. Any other UseR leaves both locals at
		' 0.
		Select Case xv.UseR
			Case 0
				n1Value = NumericHelpers.RoundHalfAway(xvdet.N1)
				If n1Value < ConstantTable2.ConstantKeyValue(0) Then n1Value = ConstantTable2.ConstantKeyValue(0)
				n2Value = NumericHelpers.RoundHalfAway(xvdet.N2)
			Case 1
				n1Value = NumericHelpers.RoundHalfAway(xvdet.N1)
				If n1Value < ConstantTable2.ConstantKeyValue(0) Then n1Value = ConstantTable2.ConstantKeyValue(0)
				aa = n1Value * xvdet.N2
				n2Value = System.Math.Abs(NumericHelpers.RoundHalfAway(aa))
			Case 2
				aa = NumericHelpers.RoundHalfAway(xvdet.N1) * xvdet.N2 / ConstantTable2.ConstantKeyValue(10)
				n1Value = System.Math.Abs(NumericHelpers.RoundHalfAway(aa))
				If n1Value < ConstantTable2.ConstantKeyValue(0) Then n1Value = ConstantTable2.ConstantKeyValue(0)
				n2Value = System.Math.Abs(NumericHelpers.RoundHalfAway(xvdet.N1) - n1Value)
		End Select
		xvdet.N1 = n1Value
		xvdet.N2 = n2Value
		' Clears Old1 and Old2 so values from an earlier row do not carry over.
		xvdet.Old1 = ConstantTable2.ConstantKeyValue(9)
		xvdet.Old2 = ConstantTable2.ConstantKeyValue(9)
	End Sub
	''' <summary>
	''' r and d are N1*P11 and N1*P10, and the local power holds N2*P2. x and y are group 1's share
	''' of the combined count under P11 and P10. z is ZCrit times y's spread, less
	''' sqrt(r+power)*(y-x), all divided by x's spread. PowerTrial is the standard normal upper tail
	''' at z. Abs keeps Math.Sqrt from returning NaN on negative arguments.
	''' </summary>
	Private Sub ComputeTrialPower(ByRef p1 As PowerTypes.VEDetailType, ByRef n1 As PASS_2025.PanelFrm)
		Dim d, power, r, x, y, z, sd, orTrial, ratioTrial As Double
		p1.ZCrit = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - p1.Alpha)
		orTrial = (p1.P2 - p1.P11) / p1.P2
		ratioTrial = p1.N2 / p1.N1
		d = p1.N1 * p1.P10
		power = p1.N2 * p1.P2
		r = p1.N1 * p1.P11
		x = r / (r + power)
		y = d / (d + power)
		z = p1.ZCrit * System.Math.Sqrt(System.Math.Abs(y * (ConstantTable2.ConstantKeyValue(0) - y)))
		z = z - System.Math.Sqrt(System.Math.Abs(r + power)) * (y - x)
		sd = System.Math.Sqrt(System.Math.Abs(x * (ConstantTable2.ConstantKeyValue(0) - x)))
		' When x sits at an extreme, sd is not above ConstantKeyValue(5). The division is then
		' skipped and fixed values are stored instead.
		If sd > ConstantTable2.ConstantKeyValue(5) Then
			z = z / sd
			p1.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(z)
			p1.BetaTrial = ConstantTable2.ConstantKeyValue(0) - p1.PowerTrial
		Else
			p1.PowerTrial = ConstantTable2.ConstantKeyValue(5)
			p1.BetaTrial = ConstantTable2.ConstantKeyValue(0)
		End If
	End Sub
	''' <summary>
	''' Finds the smallest N1 reaching p1.Power, with N2 tied to N1 through UseR and P2init. maxn1
	''' grows geometrically until power is reached or the failing size passes GlobalState.SampleSizeCeiling.
	''' Bisection then narrows the bracket. With no passing size, N1, Alpha and Power are marked
	''' missing.
	''' </summary>
	Private Sub SolveGroup1Size(ByVal P2init As Double, ByRef p1 As PowerTypes.VEDetailType, ByRef n1 As PASS_2025.PanelFrm)
		Dim chk, count, dd As Integer
		Dim minpower, maxn1, maxpower, N1small, N1big, N1init, deltapow As Double
		minpower = ConstantTable2.ConstantKeyValue(0)
		' The widening allows at most ConstantHashValue(149) tries. minpower holds the last
		' failing N1 and serves as the lower end of the bracket.
		maxn1 = ConstantTable2.ConstantKeyValue(19)
		' Trials run on a deep copy, so p1.Power remains the target while the copy's fields are
		' overwritten.
		Dim atest1 As PowerTypes.VEDetailType = CType(WindowHelpers.DeepCopy(p1), PowerTypes.VEDetailType)
		chk = 0
		For dd = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(149)
			atest1.N1 = maxn1
			Select Case atest1.UseR
				' N2 is rebuilt from each trial N1. For example, with UseR 1, N1 40 and P2init 0.5
				' give N2 20.
				Case 0 : atest1.N2 = P2init '** for the case n2 = const
				Case 1 : atest1.N2 = atest1.N1 * P2init '** for the case n2 = r*n1
				Case 2 : atest1.N2 = atest1.N1 * (ConstantTable2.ConstantKeyValue(10) - P2init) / P2init
			End Select
			ComputeTrialPower(atest1, n1)
			If atest1.PowerTrial >= p1.Power Then
				maxn1 = atest1.N1
				chk = ConstantTable2.ConstantHashValue(1)
				Exit For
			Else
				maxn1 = maxn1 * ConstantTable2.ConstantKeyValue(8)
				minpower = atest1.N1
				If minpower > GlobalState.SampleSizeCeiling Then
					Exit For
				End If
			End If
		Next dd
		If chk = ConstantTable2.ConstantHashValue(1) Then '** found at least one N1 that yielded power > desired
			' maxpower and N1init hold the powers at the upper and lower ends of the bracket.
			' Their gap, deltapow, ends the search once it falls below ConstantKeyValue(29).
			maxpower = ConstantTable2.ConstantKeyValue(20)
			N1init = ConstantTable2.ConstantKeyValue(27)
			N1big = ConstantTable2.ConstantKeyValue(5)
			N1small = ConstantTable2.ConstantKeyValue(5)
			For count = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
				' The midpoint is rounded up. A passing trial lowers maxn1 and a failing one
				' raises minpower.
				atest1.N1 = System.Math.Ceiling((minpower + maxn1) / ConstantTable2.ConstantKeyValue(8))
				Select Case atest1.UseR
					Case 0 : atest1.N2 = P2init '*for the case n2 = const
					Case 1 : atest1.N2 = atest1.N1 * P2init '*for the case n2 = r*n1
					Case 2 : atest1.N2 = atest1.N1 * (ConstantTable2.ConstantKeyValue(10) - P2init) / P2init
				End Select
				ComputeTrialPower(atest1, n1)
				atest1.Power = atest1.PowerTrial
				If atest1.Power >= p1.Power Then
					maxn1 = atest1.N1
					maxpower = atest1.Power
				Else
					minpower = atest1.N1
					N1init = atest1.Power
				End If
				deltapow = maxpower - N1init
				' N1big and N1small hold the previous trial's N1 and N2, so a repeated midpoint
				' also ends the search.
				If (N1big = atest1.N1 And N1small = atest1.N2) OrElse deltapow < ConstantTable2.ConstantKeyValue(29) Then
					' may be cycling -- or done
					Exit For
				End If
				N1big = atest1.N1
				N1small = atest1.N2
			Next count
			p1.N1 = System.Math.Ceiling(maxn1)
			Select Case p1.UseR
				Case 0 : p1.N2 = P2init '*** for the case n2 = const
				Case 1 : p1.N2 = p1.N1 * P2init '*** for the case n2 = r*n1
				Case 2 : p1.N2 = p1.N1 * (ConstantTable2.ConstantKeyValue(10) - P2init) / P2init
			End Select
			' The caller's record is replaced by the working copy after a final evaluation, so it
			' carries the last trial's sizes and power.
			ComputeTrialPower(atest1, n1)
			p1 = atest1
			Exit Sub
		End If
		' No size passed before the ceiling. N2 and the other fields are left as they were.
		p1.N1 = ConstantTable2.ConstantKeyValue(9)
		p1.Alpha = ConstantTable2.ConstantKeyValue(9)
		p1.Power = ConstantTable2.ConstantKeyValue(9)
	End Sub
	''' <summary>
	''' Searches N2 with N1 held fixed, by the same widen-then-bisect steps as SolveGroup1Size. UseR
	''' is set to ConstantHashValue(0) on the caller's record before copying, so both the copy and
	''' the returned record carry that mode.
	''' </summary>
	Private Sub SolveGroup2Size(ByRef p1 As PowerTypes.VEDetailType, ByRef n1 As PASS_2025.PanelFrm)
		Dim dd, count As Integer
		Dim maxn2, minpower, power, N1small, N1big, deltapow, N2init As Double
		minpower = ConstantTable2.ConstantKeyValue(0)
		maxn2 = ConstantTable2.ConstantKeyValue(19)
		p1.UseR = ConstantTable2.ConstantHashValue(0)
		Dim chk As Integer
		Dim atest1 As PowerTypes.VEDetailType = CType(WindowHelpers.DeepCopy(p1), PowerTypes.VEDetailType)
		chk = 0
		For dd = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(149)
			atest1.N2 = maxn2
			ComputeTrialPower(atest1, n1)
			If atest1.PowerTrial >= p1.Power Then
				maxn2 = atest1.N2
				chk = ConstantTable2.ConstantHashValue(1)
				Exit For
			Else
				maxn2 = maxn2 * ConstantTable2.ConstantKeyValue(8)
				' minpower holds the last failing N2 and serves as the lower end of the bracket.
				minpower = atest1.N2
				If minpower > GlobalState.SampleSizeCeiling Then
					Exit For
				End If
			End If
		Next dd
		If chk = ConstantTable2.ConstantHashValue(1) Then '** found at least one N2 that yielded power > desired
			power = ConstantTable2.ConstantKeyValue(20)
			N2init = ConstantTable2.ConstantKeyValue(27)
			N1big = ConstantTable2.ConstantKeyValue(5)
			N1small = ConstantTable2.ConstantKeyValue(5)
			For count = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
				atest1.N2 = System.Math.Ceiling((minpower + maxn2) / ConstantTable2.ConstantKeyValue(8))
				ComputeTrialPower(atest1, n1)
				atest1.Power = atest1.PowerTrial
				If atest1.Power >= p1.Power Then
					maxn2 = atest1.N2
					power = atest1.Power
				Else
					minpower = atest1.N2
					N2init = atest1.Power
				End If
				deltapow = power - N2init
				' N1 never changes in this search, so the repeat test in practice compares
				' successive N2 values.
				If (N1big = atest1.N1 And N1small = atest1.N2) OrElse deltapow < ConstantTable2.ConstantKeyValue(29) Then
					Exit For
				End If
				N1big = atest1.N1
				N1small = atest1.N2
			Next count
			p1.N2 = System.Math.Ceiling(maxn2)
			' As in SolveGroup1Size, the working copy replaces the caller's record after a final
			' evaluation.
			ComputeTrialPower(atest1, n1)
			p1 = atest1
			Exit Sub
		End If
		' No N2 passed before GlobalState.SampleSizeCeiling, so N2, Alpha and Power are marked
		' missing.
		p1.N2 = ConstantTable2.ConstantKeyValue(9)
		p1.Alpha = ConstantTable2.ConstantKeyValue(9)
		p1.Power = ConstantTable2.ConstantKeyValue(9)
	End Sub
End Module
