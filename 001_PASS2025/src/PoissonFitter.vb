' Computes the power of a two-group comparison of Poisson-style event counts with normal
' approximations, and searches for the group size, rate ratio or exposure time that reaches a
' target power. ComputePower is the core: it turns rates, exposure times, group sizes, ratios and
' Alpha into a power value. FindLevel, FindAlphaBound, SearchRatio and SearchTime each hold the
' target in the caller's Power field and call ComputePower on a deep copy. They first grow the
' searched value by a table factor until the target is met, then narrow the interval by repeated
' midpoints. LoadFromTable fills the structure from one column of a data table before such a
' search.
Imports PASS_2025.Enums

Module PoissonFitter

	''' <summary>
	''' Integer positions, numbered in sequence from zero, for the fields this module works with.
	''' </summary>
	Private Enum PoissonParam
		PasType = 0
		Power = 1
		L1 = 2
		L2a = 3
		T1 = 4
		T2 = 5
		RR0 = 6
		RRa = 7
		AltHypo = 8
		Alpha = 9
		N = 10
		N1 = 11
		N2 = 12
		R = 13
		RType = 14
		SearchDirection = 15
		RSearchDirection = 16
	End Enum

    ''' <summary>
    ''' Finds the smallest whole N1 whose power reaches BB.Power, with N2 tied to N1 through Alp
    ''' according to UseR. On success BB gets the rounded N1, the matching N2 and its power;
    ''' otherwise N1, Alpha and Power get a fixed table value.
    ''' </summary>
    Public Sub FindLevel(ByVal Alp As Double, ByRef BB As PassStructures.Poisson2Structure)
        Dim NaWork, NaPrev As Double
        ' Prev is the failing lower end of the later midpoint search; if the very first N1 already
        ' passes, this starting value stays the lower bound.
        Dim Prev As Double = ConstantTable2.ConstantKeyValue(26)
        Dim OldN1 As Double = ConstantTable2.ConstantKeyValue(19)
        Dim B As PassStructures.Poisson2Structure
        Dim SearchBackOut As Integer
        Dim I As Integer
        ' Work on a copy so that BB.Power keeps the target for every comparison; ComputePower
        ' overwrites Power on whatever structure it is given.
        B = CType(WindowHelpers.DeepCopy(BB), PassStructures.Poisson2Structure)
        SearchBackOut = ConstantTable2.ConstantHashValue(0)
        Dim Times20 As Integer = ConstantTable2.ConstantHashValue(1)
        Do
            B.N1 = OldN1
            ' Under UseR, Alp is the fixed N2, a multiplier of N1, or a share of a table constant
            ' whose complement sets N2 relative to N1.
            Select Case B.UseR
                Case _UseRType.N2 : B.N2 = Alp
                Case _UseRType.R : B.N2 = B.N1 * Alp
                Case _UseRType.PercN1 : B.N2 = B.N1 * (ConstantTable2.ConstantKeyValue(10) - Alp) / Alp
            End Select
            ComputePower(B)
            ' The first N1 that reaches the target becomes the upper end of the interval, and the
            ' flag records that one was found.
            If B.Power >= BB.Power Then
                OldN1 = B.N1
                SearchBackOut = ConstantTable2.ConstantHashValue(1)
                Exit Do
            End If
            ' Grow N1 geometrically; Prev keeps the last N1 that failed, so Prev and OldN1 always
            ' bracket the answer.
            OldN1 *= ConstantTable2.ConstantKeyValue(20)
            Prev = B.N1
            ' Stops the growth once N1 passes the global upper limit, and the flag stays unset.
            If Prev > GlobalState.LimitUpperN2 Then Exit Do
            Times20 += ConstantTable2.ConstantHashValue(1)
        Loop While Times20 <= ConstantTable2.ConstantHashValue(541)
        If SearchBackOut = ConstantTable2.ConstantHashValue(1) Then
            NaWork = ConstantTable2.ConstantKeyValue(20)
            NaPrev = ConstantTable2.ConstantKeyValue(27)
            I = ConstantTable2.ConstantHashValue(1)
            Do
                ' Each step tests a point between the last failing and the last passing N1, then
                ' moves whichever end that point matches.
                B.N1 = (Prev + OldN1) / ConstantTable2.ConstantKeyValue(8)
                Select Case B.UseR
                    Case _UseRType.N2 : B.N2 = Alp
                    Case _UseRType.R : B.N2 = B.N1 * Alp
                    Case _UseRType.PercN1 : B.N2 = B.N1 * (ConstantTable2.ConstantKeyValue(10) - Alp) / Alp
                End Select
                ComputePower(B)
                If B.Power >= BB.Power Then
                    OldN1 = B.N1
                    NaWork = B.Power
                Else
                    Prev = B.N1
                    NaPrev = B.Power
                End If
                ' Ends when the powers at the two ends differ by less than a table tolerance, or
                ' after a fixed number of steps.
                If NaWork - NaPrev < ConstantTable2.ConstantKeyValue(29) Then Exit Do
                I += ConstantTable2.ConstantHashValue(1)
            Loop While I <= ConstantTable2.ConstantHashValue(32)
            ' Rounds up, so the stored N1 is never below the passing end; for example 37.2 becomes
            ' 38. N2 is then derived again from the rounded N1.
            BB.N1 = System.Math.Ceiling(OldN1)
            Select Case BB.UseR
                Case _UseRType.N2 : BB.N2 = Alp
                Case _UseRType.R : BB.N2 = BB.N1 * Alp
                Case _UseRType.PercN1 : BB.N2 = BB.N1 * (ConstantTable2.ConstantKeyValue(10) - Alp) / Alp
            End Select
            ' The final power is computed on BB itself, replacing the target with the power
            ' actually reached.
            ComputePower(BB)
            Return
        End If
        ' No bracket was found, so N1, Alpha and Power are all set to the same table value.
        BB.N1 = ConstantTable2.ConstantKeyValue(9)
        BB.Alpha = ConstantTable2.ConstantKeyValue(9)
        BB.Power = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Finds the smallest whole N2 that reaches B.Power with N1 held fixed, using the same growth
    ''' and midpoint steps as FindLevel. It also changes UseR on the caller's structure.
    ''' </summary>
    Public Sub FindAlphaBound(ByRef B As PassStructures.Poisson2Structure)
        Dim PrvPow, WorkPow As Double
        Dim Prev As Double = ConstantTable2.ConstantKeyValue(26)
        Dim NewN1 As Double
        Dim BWork As PassStructures.Poisson2Structure
        Dim SBO1, Times20, I1 As Integer
        NewN1 = ConstantTable2.ConstantKeyValue(19)
        ' UseR is set before the copy, so the copy and the caller both carry it.
        B.UseR = CType(ConstantTable2.ConstantHashValue(0), _UseRType)
        BWork = CType(WindowHelpers.DeepCopy(B), PassStructures.Poisson2Structure)
        SBO1 = ConstantTable2.ConstantHashValue(0)
        Times20 = ConstantTable2.ConstantHashValue(1)
        Do
            ' Only N2 varies here; N1 keeps the caller's value throughout.
            BWork.N2 = NewN1
            ComputePower(BWork)
            If BWork.Power >= B.Power Then
                NewN1 = BWork.N2
                SBO1 = ConstantTable2.ConstantHashValue(1)
                Exit Do
            End If
            NewN1 *= ConstantTable2.ConstantKeyValue(20)
            Prev = BWork.N2
            ' Same upper limit as FindLevel, now checked against N2.
            If Prev > GlobalState.LimitUpperN2 Then
                Exit Do
            End If
            Times20 += ConstantTable2.ConstantHashValue(1)
        Loop While Times20 <= ConstantTable2.ConstantHashValue(541)
        If SBO1 = ConstantTable2.ConstantHashValue(1) Then
            WorkPow = ConstantTable2.ConstantKeyValue(20)
            PrvPow = ConstantTable2.ConstantKeyValue(27)
            I1 = ConstantTable2.ConstantHashValue(1)
            Do
                BWork.N2 = (Prev + NewN1) / ConstantTable2.ConstantKeyValue(8)
                ComputePower(BWork)
                If BWork.Power >= B.Power Then
                    NewN1 = BWork.N2
                    WorkPow = BWork.Power
                Else
                    Prev = BWork.N2
                    PrvPow = BWork.Power
                End If
                If WorkPow - PrvPow < ConstantTable2.ConstantKeyValue(29) Then Exit Do
                I1 += ConstantTable2.ConstantHashValue(1)
            Loop While I1 <= ConstantTable2.ConstantHashValue(32)
            ' Rounds N2 up and recomputes power on B, so B.Power ends as the power reached rather
            ' than the target.
            B.N2 = System.Math.Ceiling(NewN1)
            ComputePower(B)
            Return
        End If
        ' On failure N2, Alpha and Power receive the same table value.
        B.N2 = ConstantTable2.ConstantKeyValue(9)
        B.Alpha = ConstantTable2.ConstantKeyValue(9)
        B.Power = ConstantTable2.ConstantKeyValue(9)
    End Sub

#Region "New Code"
    ''' <summary>
    ''' Writes a normal-approximation power for the test chosen by TestType into B.Power and changes
    ''' no other field. A TestType outside 0 to 4 leaves B.Power as it was, because the copy starts
    ''' with the same value.
    ''' </summary>
    Public Sub ComputePower(ByRef B As PassStructures.Poisson2Structure)

        Dim E1 As Double
        Dim E2 As Double
        Dim TAlp As Double
        Dim X1, X2, X3a, X3b, Z As Double
        Dim Scale, Ratio As Double
        Dim Expo1, Expo2, Ratio2, Diff, Root1, Root2 As Double
        Dim BWork As PassStructures.Poisson2Structure

        BWork = CType(WindowHelpers.DeepCopy(B), PassStructures.Poisson2Structure)
        ' For one AltHypo value Alpha is divided by a table constant before the quantile, which
        ' makes the critical value larger.
        If BWork.AltHypo = ConstantTable2.ConstantHashValue(2) Then
            TAlp = ApproximationMath.StandardNormalQuantileCappedTolerance(ConstantTable2.ConstantKeyValue(0) - BWork.Alpha / ConstantTable2.ConstantKeyValue(8))
        Else
            TAlp = ApproximationMath.StandardNormalQuantileCappedTolerance(ConstantTable2.ConstantKeyValue(0) - BWork.Alpha)
        End If

        ' In each case the group with the smaller rate acts as reference. When L1 is not below L2a
        ' the roles swap and ratios are inverted.
        Select Case BWork.TestType
            Case 0
                If BWork.L1 < BWork.L2a Then
                    ' E2 is the ratio of exposures (time times size) and E1 the expected count in
                    ' the reference group. With T1=T2=1, N1=100, N2=50 and L1=0.5, E2 is 2 and E1
                    ' is 50.
                    E2 = BWork.T1 * BWork.N1 / (BWork.T2 * BWork.N2)
                    E1 = BWork.L1 * BWork.T1 * BWork.N1
                    X2 = E1 * (BWork.RRa - BWork.RR0) / E2
                    X3b = E1 * (E2 * BWork.RRa + BWork.RR0 * BWork.RR0) / (E2 * E2)
                Else
                    E2 = BWork.T2 * BWork.N2 / (BWork.T1 * BWork.N1)
                    E1 = BWork.L2a * BWork.T2 * BWork.N2
                    X2 = E1 * (ConstantTable2.ConstantKeyValue(0) / BWork.RRa - ConstantTable2.ConstantKeyValue(0) / BWork.RR0) / E2
                    X3b = E1 * (E2 * ConstantTable2.ConstantKeyValue(0) / BWork.RRa + ConstantTable2.ConstantKeyValue(0) / BWork.RR0 * ConstantTable2.ConstantKeyValue(0) / BWork.RR0) / (E2 * E2)
                End If
                ' Abs keeps the square root defined if the variance term comes out negative.
                X3b = System.Math.Sqrt(System.Math.Abs(X3b))
                ' Z equals the critical value minus the standardized shift X2/X3b; cases 0 to 3
                ' report power as the upper tail beyond Z.
                Z = (TAlp * X3b - X2) / X3b
                BWork.Power = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(Z)

            Case 1
                If BWork.L1 < BWork.L2a Then
                    E2 = BWork.T1 * BWork.N1 / (BWork.T2 * BWork.N2)
                    E1 = BWork.L1 * BWork.T1 * BWork.N1
                    Scale = BWork.RR0 / E2
                    Ratio = BWork.RR0 / BWork.RRa
                    ' In this case the null and alternative spreads differ (X3a against X1), so Z
                    ' is not a simple shift of the critical value.
                    X3b = Math.Sqrt(Scale * E1) * (ConstantTable2.ConstantKeyValue(0) - Ratio)
                    X3a = Math.Sqrt(Ratio * Ratio + Ratio * Scale)
                    X1 = Math.Sqrt(Ratio * (ConstantTable2.ConstantKeyValue(0) + Ratio * Scale))
                    Z = (TAlp * X3a - X3b) / X1
                Else
                    E2 = BWork.T2 * BWork.N2 / (BWork.T1 * BWork.N1)
                    E1 = BWork.L2a * BWork.T2 * BWork.N2
                    Scale = ConstantTable2.ConstantKeyValue(0) / BWork.RR0 / E2
                    Ratio = BWork.RRa / BWork.RR0
                    X3b = Math.Sqrt(Scale * E1) * (ConstantTable2.ConstantKeyValue(0) - Ratio)
                    X3a = Math.Sqrt(Ratio * Ratio + Ratio * Scale)
                    X1 = Math.Sqrt(Ratio * (ConstantTable2.ConstantKeyValue(0) + Ratio * Scale))
                    Z = (TAlp * X3a - X3b) / X1
                End If
                BWork.Power = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(Z)

            Case 2
                If BWork.L1 < BWork.L2a Then
                    E2 = BWork.T1 * BWork.N1 / (BWork.T2 * BWork.N2)
                    E1 = BWork.L1 * BWork.T1 * BWork.N1
                    X2 = BWork.RRa / BWork.RR0
                    ' The log is taken only when the ratio is above a table threshold; otherwise a
                    ' fixed table value stands in for it, which keeps Log away from zero or
                    ' negative input.
                    If (X2 > ConstantTable2.ConstantKeyValue(5)) Then
                        X2 = Math.Log(X2)
                    Else
                        X2 = ConstantTable2.ConstantKeyValue(179)
                    End If
                    X3b = (E2 + BWork.RRa) / (BWork.RRa * E1)
                Else
                    E2 = BWork.T2 * BWork.N2 / (BWork.T1 * BWork.N1)
                    E1 = BWork.L2a * BWork.T2 * BWork.N2
                    X2 = BWork.RR0 / BWork.RRa
                    If X2 > ConstantTable2.ConstantKeyValue(5) Then
                        X2 = Math.Log(X2)
                    Else
                        X2 = ConstantTable2.ConstantKeyValue(179)
                    End If
                    X3b = (E2 + ConstantTable2.ConstantKeyValue(0) / BWork.RRa) / (ConstantTable2.ConstantKeyValue(0) / BWork.RRa * E1)
                End If
                X3b = Math.Sqrt(System.Math.Abs(X3b))
                Z = (TAlp * X3b - X2) / X3b
                BWork.Power = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(Z)

            Case 3
                If BWork.L1 < BWork.L2a Then
                    E2 = BWork.T1 * BWork.N1 / (BWork.T2 * BWork.N2)
                    E1 = BWork.L1 * BWork.T1 * BWork.N1
                    X2 = BWork.RRa / BWork.RR0
                    If (X2 > ConstantTable2.ConstantKeyValue(5)) Then X2 = System.Math.Log(X2) Else X2 = ConstantTable2.ConstantKeyValue(179)
                    ' Variance term for the log ratio, built from exposure ratio and both rate
                    ' ratios and scaled by the expected count E1.
                    X3b = (ConstantTable2.ConstantKeyValue(8) + (E2 / BWork.RR0) + BWork.RR0 / E2) / ((ConstantTable2.ConstantKeyValue(0) + BWork.RRa / E2) * E1)
                Else
                    E2 = BWork.T2 * BWork.N2 / (BWork.T1 * BWork.N1)
                    E1 = BWork.L2a * BWork.T2 * BWork.N2
                    X2 = BWork.RR0 / BWork.RRa
                    If (X2 > ConstantTable2.ConstantKeyValue(5)) Then X2 = System.Math.Log(X2) Else X2 = ConstantTable2.ConstantKeyValue(179)
                    X3b = (ConstantTable2.ConstantKeyValue(8) + (E2 / (ConstantTable2.ConstantKeyValue(0) / BWork.RR0)) + ConstantTable2.ConstantKeyValue(0) / BWork.RR0 / E2) / ((ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(0) / BWork.RRa / E2) * E1)
                End If
                X3b = System.Math.Sqrt(System.Math.Abs(X3b))
                Z = (TAlp * X3b - X2) / X3b
                BWork.Power = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(Z)

            Case 4
                If BWork.L1 < BWork.L2a Then
                    Expo1 = BWork.T1 * BWork.N1
                    Expo2 = BWork.T2 * BWork.N2
                    ' X1 is the reference expected count plus a table offset; its square root
                    ' scales the square-root-based difference below.
                    X1 = BWork.L1 * Expo1 + ConstantTable2.ConstantKeyValue(180)
                    E2 = Expo1 / Expo2
                    Scale = BWork.RR0 / E2
                    X2 = BWork.RR0 / BWork.RRa
                Else
                    Expo1 = BWork.T1 * BWork.N1
                    Expo2 = BWork.T2 * BWork.N2
                    X1 = BWork.L2a * Expo2 + ConstantTable2.ConstantKeyValue(180)
                    E2 = Expo2 / Expo1
                    Scale = ConstantTable2.ConstantKeyValue(0) / BWork.RR0 / E2
                    X2 = BWork.RRa / BWork.RR0
                End If
                Ratio2 = X2 / Scale
                ' The shift depends on how far the square root of the rate ratio lies from a table
                ' constant, taken as an absolute value, so the sign of the difference does not
                ' matter.
                Diff = ConstantTable2.ConstantKeyValue(8) * System.Math.Abs(ConstantTable2.ConstantKeyValue(0) - System.Math.Sqrt(X2))
                Root1 = System.Math.Sqrt(System.Math.Abs(Ratio2 + X2))
                Root2 = System.Math.Sqrt(System.Math.Abs(ConstantTable2.ConstantKeyValue(0) + Ratio2))
                Z = (Diff * System.Math.Sqrt(X1) - TAlp * Root1) / Root2
                ' Unlike the other cases, power here is the lower tail at Z, since Z already has
                ' the shift ahead of the critical value.
                BWork.Power = ApproximationMath.StandardNormalCdf(Z)

        End Select
        ' Only Power comes back from the copy; every other field of B stays as the caller passed
        ' it.
        B.Power = BWork.Power
    End Sub

#End Region

    ''' <summary>
    ''' Searches the alternative ratio RRa that reaches B.Power, keeping L2a equal to RRa times L1
    ''' at every trial. RatioSearchDirection picks an upward growth search or a midpoint search
    ''' within a fixed range; any other value leaves B unchanged.
    ''' </summary>
    Public Sub SearchRatio(ByRef B As PassStructures.Poisson2Structure)
        Select Case B.RatioSearchDirection
            Case ConstantTable2.ConstantHashValue(1)
                Dim NewR As Double
                Dim N2Work As Double
                Dim BWork As PassStructures.Poisson2Structure

                ' NewR is the failing lower end used if the very first trial already passes.
                NewR = B.RR0 * ConstantTable2.ConstantKeyValue(181)
                N2Work = B.RR0 * ConstantTable2.ConstantKeyValue(20)
                BWork = CType(WindowHelpers.DeepCopy(B), PassStructures.Poisson2Structure)
                Dim SBO, Times20 As Integer
                SBO = ConstantTable2.ConstantHashValue(0)
                Times20 = ConstantTable2.ConstantHashValue(1)
                Do
                    BWork.RRa = N2Work
                    ' L2a must follow RRa, because ComputePower reads both.
                    BWork.L2a = BWork.RRa * BWork.L1
                    ComputePower(BWork)
                    ' Unlike FindLevel there is no upper value limit here; only the count cap ends
                    ' a growth that never reaches the target.
                    If BWork.Power >= B.Power Then
                        N2Work = BWork.RRa
                        SBO = ConstantTable2.ConstantHashValue(1)
                        Exit Do
                    Else
                        N2Work *= ConstantTable2.ConstantKeyValue(20)
                        NewR = BWork.RRa
                    End If
                    Times20 += ConstantTable2.ConstantHashValue(1)
                Loop While Times20 <= ConstantTable2.ConstantHashValue(541)
                If SBO = ConstantTable2.ConstantHashValue(1) Then
                    Dim PrvPow, WorkPow As Double
                    WorkPow = ConstantTable2.ConstantKeyValue(20)
                    PrvPow = ConstantTable2.ConstantKeyValue(27)
                    Dim I1 As Integer
                    I1 = ConstantTable2.ConstantHashValue(1)
                    Do
                        ' Midpoint steps shrink the interval between the failing ratio NewR and
                        ' the passing ratio N2Work.
                        BWork.RRa = (NewR + N2Work) / ConstantTable2.ConstantKeyValue(8)
                        BWork.L2a = BWork.RRa * BWork.L1
                        ComputePower(BWork)
                        If BWork.Power >= B.Power Then
                            N2Work = BWork.RRa
                            WorkPow = BWork.Power
                        Else
                            NewR = BWork.RRa
                            PrvPow = BWork.Power
                        End If
                        If WorkPow - PrvPow < ConstantTable2.ConstantKeyValue(29) Then Exit Do
                        I1 += ConstantTable2.ConstantHashValue(1)
                    Loop While I1 <= ConstantTable2.ConstantHashValue(32)
                    ' The passing end is used unrounded, and its power, ratio and rate are written
                    ' back.
                    BWork.RRa = N2Work
                    BWork.L2a = BWork.RRa * BWork.L1
                    ComputePower(BWork)
                    B.Power = BWork.Power : B.L2a = BWork.L2a
                    B.RRa = BWork.RRa
                Else
                    ' When no bracket is found, Alpha, Power, RRa and L2a get the same table
                    ' value.
                    B.Alpha = ConstantTable2.ConstantKeyValue(9) : B.Power = ConstantTable2.ConstantKeyValue(9) : B.RRa = ConstantTable2.ConstantKeyValue(9)
                    B.L2a = ConstantTable2.ConstantKeyValue(9)
                End If

            ' Starts from a fixed ratio chosen by TestType, and from an upper end scaled from RR0,
            ' then moves the passing end toward the upper end.
            Case 0
                Dim AR As Double = ConstantTable2.ConstantKeyValue(62)

                ' TestType at or below the table value, or equal to one other table value, selects
                ' one starting ratio; all other types select a second one.
                If (B.TestType >= 0 AndAlso B.TestType <= ConstantTable2.ConstantHashValue(1)) OrElse B.TestType = ConstantTable2.ConstantHashValue(12) Then AR = ConstantTable2.ConstantKeyValue(26) Else AR = ConstantTable2.ConstantKeyValue(45)
                Dim N2Upr As Double = B.RR0 * ConstantTable2.ConstantKeyValue(81)
                Dim BWork As PassStructures.Poisson2Structure
                BWork = CType(WindowHelpers.DeepCopy(B), PassStructures.Poisson2Structure)
                BWork.RRa = AR
                BWork.L2a = BWork.RRa * BWork.L1
                ComputePower(BWork)
                ' The starting ratio must strictly exceed the target; if it does not, nothing is
                ' searched and the failure values are written.
                If BWork.Power > B.Power Then
                    Dim PlaceHolder1, PlaceHolder2 As Double
                    PlaceHolder1 = ConstantTable2.ConstantKeyValue(27)
                    PlaceHolder2 = ConstantTable2.ConstantKeyValue(20)
                    Dim k As Integer = ConstantTable2.ConstantHashValue(1)
                    Do
                        ' Here AR is the passing end and N2Upr the failing end, the reverse of the
                        ' direction-one search.
                        BWork.RRa = (AR + N2Upr) / ConstantTable2.ConstantKeyValue(8)
                        BWork.L2a = BWork.RRa * BWork.L1
                        ComputePower(BWork)
                        If BWork.Power >= B.Power Then
                            AR = BWork.RRa : PlaceHolder2 = BWork.Power
                        Else
                            N2Upr = BWork.RRa : PlaceHolder1 = BWork.Power
                        End If
                        If PlaceHolder2 - PlaceHolder1 < ConstantTable2.ConstantKeyValue(29) Then Exit Do
                        k += ConstantTable2.ConstantHashValue(1)
                    Loop While k <= ConstantTable2.ConstantHashValue(32)
                    ' The result is the last passing ratio, so the power written back is at or
                    ' above the target.
                    BWork.RRa = AR
                    BWork.L2a = BWork.RRa * BWork.L1
                    ComputePower(BWork)
                    B.Power = BWork.Power : B.RRa = BWork.RRa : B.L2a = BWork.L2a
                Else
                    B.Alpha = ConstantTable2.ConstantKeyValue(9) : B.Power = ConstantTable2.ConstantKeyValue(9) : B.RRa = ConstantTable2.ConstantKeyValue(9)
                    B.L2a = ConstantTable2.ConstantKeyValue(9)
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Searches the common exposure time T1 = T2 that reaches B.Power, with the same growth and
    ''' midpoint steps as the other searches. On success Power, T1 and T2 are written back; on
    ''' failure they get a table value while Alpha is left alone.
    ''' </summary>
    Public Sub SearchTime(ByRef B As PassStructures.Poisson2Structure)
        ' DipPrev is the failing lower end if the starting time already passes.
        Dim DipPrev As Double = ConstantTable2.ConstantKeyValue(40)
        Dim DipCur As Double = ConstantTable2.ConstantKeyValue(20)
        Dim BWork As PassStructures.Poisson2Structure
        Dim SBO, Times20 As Integer

        BWork = CType(WindowHelpers.DeepCopy(B), PassStructures.Poisson2Structure)
        SBO = ConstantTable2.ConstantHashValue(0)
        Times20 = ConstantTable2.ConstantHashValue(1)
        Do
            BWork.T1 = DipCur
            ' Both groups always get the same time, so only one value is searched.
            BWork.T2 = BWork.T1
            ComputePower(BWork)
            If BWork.Power >= B.Power Then
                DipCur = BWork.T1
                SBO = ConstantTable2.ConstantHashValue(1)
                Exit Do
            Else
                DipCur *= ConstantTable2.ConstantKeyValue(20)
                DipPrev = BWork.T1
            End If
            Times20 += ConstantTable2.ConstantHashValue(1)
        Loop While Times20 <= ConstantTable2.ConstantHashValue(541)
        If SBO = ConstantTable2.ConstantHashValue(1) Then
            Dim ADPow, WorkPow As Double
            WorkPow = ConstantTable2.ConstantKeyValue(20)
            ADPow = ConstantTable2.ConstantKeyValue(27)
            Dim I1 As Integer = ConstantTable2.ConstantHashValue(1)
            Do
                ' Midpoint between the last failing and last passing time; the passing time is
                ' kept unrounded at the end.
                BWork.T1 = (DipPrev + DipCur) / ConstantTable2.ConstantKeyValue(8)
                BWork.T2 = BWork.T1
                ComputePower(BWork)
                If BWork.Power >= B.Power Then
                    DipCur = BWork.T1
                    WorkPow = BWork.Power
                Else
                    DipPrev = BWork.T1
                    ADPow = BWork.Power
                End If
                If WorkPow - ADPow < ConstantTable2.ConstantKeyValue(29) Then Exit Do
                I1 += ConstantTable2.ConstantHashValue(1)
            Loop While I1 <= ConstantTable2.ConstantHashValue(32)
            BWork.T1 = DipCur
            BWork.T2 = BWork.T1
            ComputePower(BWork)
            B.Power = BWork.Power : B.T1 = BWork.T1 : B.T2 = BWork.T2
        Else
            ' Failure marks only Power, T1 and T2, unlike the other searches, which also mark
            ' Alpha.
            B.Power = ConstantTable2.ConstantKeyValue(9) : B.T1 = ConstantTable2.ConstantKeyValue(9) : B.T2 = ConstantTable2.ConstantKeyValue(9)
        End If
    End Sub

    ''' <summary>
    ''' Fills B from column N of Data, each field coming from a fixed row. The Power read here
    ''' becomes the target that later searches compare against.
    ''' </summary>
    Public Sub LoadFromTable(ByRef N As Integer, ByRef B As PassStructures.Poisson2Structure, ByRef Data As Double(,))
        Dim EType As Integer
        Select Case B.UseR
            Case _UseRType.N2
                B.N1 = Data(ConstantTable2.ConstantHashValue(2), N)
                ' N1 is raised to a table minimum whenever the row holds a smaller value.
                If B.N1 < ConstantTable2.ConstantKeyValue(0) Then B.N1 = ConstantTable2.ConstantKeyValue(0)
                B.N2 = Data(ConstantTable2.ConstantHashValue(12), N)
            Case _UseRType.R
                B.N1 = Data(ConstantTable2.ConstantHashValue(2), N)
                If B.N1 < ConstantTable2.ConstantKeyValue(0) Then B.N1 = ConstantTable2.ConstantKeyValue(0)
                B.N2 = B.N1 * Data(ConstantTable2.ConstantHashValue(12), N)
            Case _UseRType.PercN1
                ' For PercN1 that row is treated as the combined size: N1 is its share by the
                ' percentage row, and N2 is the remainder.
                B.N1 = Data(ConstantTable2.ConstantHashValue(2), N) * Data(ConstantTable2.ConstantHashValue(12), N) / ConstantTable2.ConstantKeyValue(10)
                If B.N1 < ConstantTable2.ConstantKeyValue(0) Then B.N1 = ConstantTable2.ConstantKeyValue(0)
                ' Abs keeps N2 non-negative even if N1 was raised above the combined size by the
                ' minimum above.
                B.N2 = System.Math.Abs(Data(ConstantTable2.ConstantHashValue(2), N) - B.N1)
        End Select
        B.L1 = Data(ConstantTable2.ConstantHashValue(8), N)
        EType = B.L2EntryType
        ' L2EntryType decides whether the row holds the second rate or the ratio; the other is
        ' derived. For any other value, L2a and RRa keep their previous contents.
        Select Case EType
            Case ConstantTable2.ConstantHashValue(67)
                ' For example L2a 0.6 with L1 0.3 gives RRa 2.
                B.L2a = Data(ConstantTable2.ConstantHashValue(6), N) : B.RRa = B.L2a / B.L1
            Case ConstantTable2.ConstantHashValue(26)
                B.RRa = Data(ConstantTable2.ConstantHashValue(6), N) : B.L2a = B.RRa * B.L1
        End Select
        B.RR0 = Data(ConstantTable2.ConstantHashValue(24), N)
        B.Alpha = Data(ConstantTable2.ConstantHashValue(25), N)
        B.T1 = Data(ConstantTable2.ConstantHashValue(7), N)
        B.T2 = Data(ConstantTable2.ConstantHashValue(15), N)
        B.Power = Data(ConstantTable2.ConstantHashValue(1), N)
    End Sub

End Module
