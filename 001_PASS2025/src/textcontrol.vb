' Turns one column of a parameter matrix into the inputs of a two-group comparison, as a ratio or
' as a difference, and computes an approximate power for it through ApproximationMath quantile and
' distribution calls. The Prepare routines read rows of the chosen column into their ByRef outputs
' and call the matching Convert routine. The Convert routine turns a pair of values into first,
' second and their ratio or difference, or rebuilds first from the other two. The power functions,
' direction resolvers and text builders take such values and an alternative-hypothesis direction
' as plain arguments. Most routines step through integer state variables that are XOR-ed with
' table entries and dispatched by Select Case, so those table values fix which step runs next, and
' ConstantKeyValue(9) is carried through as a marker that conversions write whenever an input
' equals it.
Imports PASS_2025.Enums

''' <summary>
''' Holds the ratio-scale routines: column preparation, ratio conversion, log-scale power, direction
''' resolution and the hypothesis and test wording for ratios.
''' </summary>
Module ProbabilitySolvers

    ''' <summary>
    ''' Reads one column of values into the caller's variables and converts its parameter pair by
    ''' the route that solveCase selects; column must be a valid second index of values. errorCode
    ''' and warningCode are reset first, and because the sub has no other exit, every completion
    ''' falls through to L10, which sets both limits.
    ''' </summary>
    Private Sub PrepareRatioParameters(ByRef solveCase As Integer, ByRef errorCode As Integer, ByRef warningCode As Integer, ByRef column As Integer, ByRef lowerLimit As Double, ByRef upperLimit As Double, ByRef first As Double, ByRef second As Double, ByRef scaledByMultiplier As Double, ByRef scaledByScale As Double, ByRef ratio As Double, ByRef multiplier As Double, ByRef scale As Double, ByRef level7 As Double, ByRef level15 As Double, ByRef level12 As Double, ByRef level2 As Double, ByRef level6 As Double, ByRef values As Double(,), ByRef complement As Double, ByRef p0p1Type1 As PowerTypes.PassProp1Type)

        Dim caseValue As Integer
        Dim stateA As Integer
        Dim stateB As Integer
        Dim stateC As Integer

        errorCode = ConstantTable2.ConstantHashValue(0)
        warningCode = ConstantTable2.ConstantHashValue(0)
        level12 = values(ConstantTable2.ConstantHashValue(12), column)
        ' level12 is kept at or above ConstantKeyValue(0): a cell below that bound is replaced by
        ' the bound, while a cell equal to or above it passes through unchanged.
        If level12 < ConstantTable2.ConstantKeyValue(0) Then level12 = ConstantTable2.ConstantKeyValue(0)
        level7 = values(ConstantTable2.ConstantHashValue(7), column)
        ' The machine at L0 starts from ConstantHashValue(41); on each pass stateA is XOR-ed with
        ' ConstantHashValue(271), the result selects one step, and that step stores the raw code
        ' for the next pass.
        GoTo L1

L0:
        stateA = stateA Xor ConstantTable2.ConstantHashValue(271)
        Select Case stateA
            Case 183
                level6 = values(ConstantTable2.ConstantHashValue(6), column)
                stateA = 22
                GoTo L0

            Case 184
                caseValue = solveCase
                stateA = 19
                GoTo L0

            Case 185
                ' complement is derived from level15, so the step that reads row
                ' ConstantHashValue(15) has to run before this one for the complement to reflect
                ' the column.
                complement = ConstantTable2.ConstantKeyValue(0) - level15
                stateA = 23
                GoTo L0

            Case 186
                level15 = values(ConstantTable2.ConstantHashValue(15), column)
                stateA = ConstantTable2.ConstantHashValue(65)
                GoTo L0

            Case 187
                level2 = values(ConstantTable2.ConstantHashValue(2), column)
                stateA = 24
                GoTo L0

            Case 188
                ' Routes on caseValue minus ConstantHashValue(140): offset 0 converts with both
                ' rows, offsets 1 and 2 take the scale route, offset 3 takes the multiplier route,
                ' and any other offset lets the machine continue. caseValue is set only by the
                ' step that copies solveCase, so that step must run first.
                Select Case caseValue - ConstantTable2.ConstantHashValue(140)
                    Case 0
                        GoTo L2

                    Case 1, 2
                        GoTo L3

                    Case 3
                        GoTo L6
                End Select

                stateA = 18
                GoTo L0

            Case 189
                GoTo L10
        End Select

L1:
        stateA = ConstantTable2.ConstantHashValue(41)
        GoTo L0

L2:
        ' ConvertRatioParameters writes only first, second and ratio, so the matrix cells passed
        ' here by reference are read but not changed.
        ConvertRatioParameters(p0p1Type1.WhichParms, values(ConstantTable2.ConstantHashValue(1), column), values(ConstantTable2.ConstantHashValue(8), column), first, second, ratio)
        ' With the second row supplied directly there is no separate scale, so scale is fixed to
        ' ConstantKeyValue(0) and scaledByScale simply equals second.
        scale = ConstantTable2.ConstantKeyValue(0)
        scaledByScale = second
        GoTo L10

L3:
        ' Offsets 1 and 2 pass ConstantKeyValue(0) instead of row ConstantHashValue(8), so only
        ' the first row feeds the conversion; row ConstantHashValue(8) is read afterwards as the
        ' scale.
        ConvertRatioParameters(p0p1Type1.WhichParms, values(ConstantTable2.ConstantHashValue(1), column), ConstantTable2.ConstantKeyValue(0), first, second, ratio)
        GoTo L5

L4:
        ' Same dispatch scheme as stateA, using stateB and ConstantHashValue(50); the final step
        ' leaves for L10.
        stateB = stateB Xor ConstantTable2.ConstantHashValue(50)
        Select Case stateB
            Case 176
                ' Depends on scale having been read from row ConstantHashValue(8) by its own step.
                ' Example: second 0.4 and scale 2.5 give scaledByScale 1.0.
                scaledByScale = second * scale
                stateB = 30
                GoTo L4

            Case 177
                scale = values(ConstantTable2.ConstantHashValue(8), column)
                stateB = 28
                GoTo L4

            Case 178
                GoTo L10
        End Select

L5:
        stateB = ConstantTable2.ConstantHashValue(102)
        GoTo L4

L6:
        ' Offset 3 converts like offsets 1 and 2, then also reads a multiplier from row
        ' ConstantHashValue(24), so second is scaled once by the multiplier and once by the scale.
        ConvertRatioParameters(p0p1Type1.WhichParms, values(ConstantTable2.ConstantHashValue(1), column), ConstantTable2.ConstantKeyValue(0), first, second, ratio)
        GoTo L8

L7:
        stateC = stateC Xor ConstantTable2.ConstantHashValue(633)
        Select Case stateC
            Case -172
                multiplier = values(ConstantTable2.ConstantHashValue(24), column)
                stateC = -31
                GoTo L7

            Case -171
                ' Depends on the multiplier step having run first. Example: second 0.4 and
                ' multiplier 3 give scaledByMultiplier 1.2.
                scaledByMultiplier = second * multiplier
                stateC = SampleSizeCalculator2.SelectConstant(81)
                GoTo L7

            Case -170
                scale = values(ConstantTable2.ConstantHashValue(8), column)
                stateC = -30
                GoTo L7

            Case -169
                GoTo L9
        End Select

L8:
        stateC = PASS_2025.ShapeFrm2.ComputeSelectorCode(117)
        GoTo L7

L9:
        ' Reached only from the last step of the offset-3 machine, after scale has been read;
        ' execution then falls through into L10.
        scaledByScale = second * scale

L10:
        ' Both limits end as the ConstantKeyValue(9) marker on every route through this sub.
        lowerLimit = ConstantTable2.ConstantKeyValue(9)
        upperLimit = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Converts a parameter pair by the code in whichParms. For ConstantHashValue(1) it takes
    ''' holder1 and holder2 as first and second and divides them into r; for ConstantHashValue(2) it
    ''' takes holder1 as the ratio and holder2 as second and multiplies them back into first. Only
    ''' holder3, holder4 and r are written.
    ''' </summary>
    Private Sub ConvertRatioParameters(ByRef whichParms As Integer, ByRef holder1 As Double, ByRef holder2 As Double, ByRef holder3 As Double, ByRef holder4 As Double, ByRef r As Double)

        Dim intParms As Integer
        Dim intSelect As Integer
        Dim intCase As Integer
        Dim intRoute As Integer
        ' whichParms is copied once, and the tests below read this local copy; routing then starts
        ' at L5.
        intParms = whichParms
        GoTo L5

L0:
        ' Three chained state variables drive the routing: intSelect picks which parameter test
        ' runs, intCase picks the target label and intRoute dispatches, and each is XOR-ed with
        ' its own table entry before use.
        intSelect = intSelect Xor ConstantTable2.ConstantHashValue(271)
        GoTo L4

L1:
        intCase = intCase Xor ConstantTable2.ConstantHashValue(50)
        GoTo L3

L2:
        intRoute = intRoute Xor ConstantTable2.ConstantHashValue(681)
        Select Case intRoute
            Case -181
                GoTo L4

            Case -180
                Select Case intCase
                    Case 175
                        GoTo L5

                    Case 176
                        GoTo L6

                    Case 177
                        GoTo L7
                End Select

                intRoute = -3
                GoTo L2

            Case -179
                GoTo L1
        End Select

L3:
        intRoute = Support.ValueSource.SeedKey(90)
        GoTo L2

L4:
        intCase = ConstantTable2.ConstantHashValue(30)
        intRoute = -5
        GoTo L2

L5:
        intSelect = ConstantTable2.ConstantHashValue(102)
        intCase = 29
        GoTo L1

L6:
        ' Each test either jumps to its conversion or stores the next raw code and loops, so an
        ' intParms that matches neither code runs no conversion.
        Select Case intSelect
            Case 178
                If intParms = ConstantTable2.ConstantHashValue(1) Then GoTo L8
                intSelect = 28
                GoTo L0

            Case 179
                If intParms = ConstantTable2.ConstantHashValue(2) Then GoTo L9
                intSelect = 27
                GoTo L0

            Case 180
                ' Returning here leaves holder3, holder4 and r exactly as the caller passed them.
                Return

            Case Else
                intCase = 3
                GoTo L1
        End Select

L7:
        GoTo L0

L8:
        holder3 = holder1
        holder4 = holder2

        ' first and second are copied before the check, but the division happens only when neither
        ' input equals the ConstantKeyValue(9) marker; otherwise r takes the marker. Example:
        ' holder1 0.30 and holder2 0.20 give r 1.5. A zero holder2 is not trapped, because Double
        ' division yields infinity or NaN rather than an exception.
        If holder1 <> ConstantTable2.ConstantKeyValue(9) And holder2 <> ConstantTable2.ConstantKeyValue(9) Then
            r = holder3 / holder4
            Return
        End If

        r = ConstantTable2.ConstantKeyValue(9)
        Return

L9:
        ' On this route holder1 is the ratio itself, so r is copied from it and first is rebuilt
        ' as ratio times second. Example: ratio 1.5 and second 0.20 give holder3 0.30.
        r = holder1
        holder4 = holder2

        If holder1 <> ConstantTable2.ConstantKeyValue(9) And holder2 <> ConstantTable2.ConstantKeyValue(9) Then
            holder3 = holder1 * holder4
            Return
        End If

        ' When either input is the marker, both first and r become the marker, while holder4 has
        ' still received holder2.
        holder3 = ConstantTable2.ConstantKeyValue(9)
        r = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Returns an approximate power for a ratio hypothesis on the log scale. It derives three
    ''' proportions from N1 and smc, turns them into the spreads sdY and sdZ, converts the share est
    ''' / n0 into a critical value, and then evaluates ApproximationMath.StandardNormalCdf at a
    ''' shifted effect chosen by d8. The result is clamped between ConstantKeyValue(5) and
    ''' ConstantKeyValue(0), except when a spread holds the ConstantKeyValue(9) marker, in which
    ''' case that marker is returned unclamped.
    ''' </summary>
    Private Function ComputeRatioPower(ByRef d8 As _AltHypoDirection2, ByRef s As Double, ByRef n As Double, ByRef N2 As Double, ByRef N1 As Double, ByRef D1 As Double, ByRef smc As Double, ByRef est As Double, ByRef n0 As Integer) As Double
        Dim ybar As Double
        Dim muy As Double
        Dim muz As Double
        Dim sdY As Double
        Dim sdZ As Double
        Dim pwr As Double
        Dim nobary As Double
        Dim alphaShare As Double
        Dim zAlpha As Double
        Dim zEffect As Double
        Dim zArg As Double
        Dim power As Double
        Dim lowerPower As Double
        Dim direction As _AltHypoDirection2
        Dim intSelect As Integer
        Dim intInvalid As Integer
        Dim intStep As Integer
        Dim intEquiv As Integer

        ' ybar must later lie strictly between ConstantKeyValue(5) and ConstantKeyValue(0) for the
        ' inputs to count as valid.
        ybar = N1 * smc / (ConstantTable2.ConstantKeyValue(0) + N1 * smc)
        GoTo L1

L0:
        intSelect = intSelect Xor ConstantTable2.ConstantHashValue(50)
        Select Case intSelect
            Case -183
                ' muy and muz are computed by separate steps of the dispatcher, and the validity
                ' check reads both, so both steps must run before it.
                muy = smc / (N1 + smc)
                GoTo L10

            Case -182
                muz = (N1 * smc + smc) / (ConstantTable2.ConstantKeyValue(0) + N1 * smc + N1 + smc)
                intSelect = -25
                GoTo L0

            Case -181
                ' A value outside its open range, or D1, smc or muz not above ConstantKeyValue(5),
                ' marks the inputs invalid through L2. The factors ConstantKeyValue(0) - ybar and
                ' ConstantKeyValue(0) - muy appear in divisors below, and this check keeps ybar
                ' and muy off the end point where those factors vanish.
                If Not (ybar > ConstantTable2.ConstantKeyValue(5) And ybar < ConstantTable2.ConstantKeyValue(0) And muy > ConstantTable2.ConstantKeyValue(5) And muy < ConstantTable2.ConstantKeyValue(0) And D1 > ConstantTable2.ConstantKeyValue(5) And smc > ConstantTable2.ConstantKeyValue(5) And muz > ConstantTable2.ConstantKeyValue(5)) Then GoTo L2
                intSelect = -32
                GoTo L0

            Case -180
                intInvalid = 0
                GoTo L3
        End Select

L1:
        intSelect = PASS_2025.ShapeFrm2.ComputeSelectorCode(116)
        GoTo L0

L2:
        intInvalid = 1

L3:
        If intInvalid = 0 Then
            ' ConstantKeyValue(267) weights the sum of two reciprocal terms, one built from ybar
            ' and one from muy, each carrying D1 in its divisor. nobary applies the same weights
            ' but divides by muz*(ConstantKeyValue(0) - muz), and the square roots of the two sums
            ' become sdY and sdZ.
            pwr = ConstantTable2.ConstantKeyValue(267) * (ConstantTable2.ConstantKeyValue(0) / (D1 * (ConstantTable2.ConstantKeyValue(0) + N1 * smc) * ybar * (ConstantTable2.ConstantKeyValue(0) - ybar)) + ConstantTable2.ConstantKeyValue(0) / (D1 * (N1 + smc) * muy * (ConstantTable2.ConstantKeyValue(0) - muy)))
            nobary = ConstantTable2.ConstantKeyValue(267) * (ConstantTable2.ConstantKeyValue(0) / (D1 * (ConstantTable2.ConstantKeyValue(0) + N1 * smc)) + ConstantTable2.ConstantKeyValue(0) / (D1 * (N1 + smc))) / (muz * (ConstantTable2.ConstantKeyValue(0) - muz))
            sdY = Math.Sqrt(pwr)
            sdZ = Math.Sqrt(nobary)
        Else
            ' Invalid inputs give both spreads the marker, which skips the power formulas and
            ' makes the function return the marker.
            sdY = ConstantTable2.ConstantKeyValue(9)
            sdZ = ConstantTable2.ConstantKeyValue(9)
        End If

        ' n0 is an Integer, but / performs floating-point division here, so an n0 of 0 yields
        ' infinity or NaN instead of raising an exception.
        alphaShare = est / n0
        ' Math.Abs makes zAlpha non-negative, whichever tail the quantile comes from.
        zAlpha = Math.Abs(ApproximationMath.StandardNormalQuantile(alphaShare))

        If sdY <> ConstantTable2.ConstantKeyValue(9) And sdZ <> ConstantTable2.ConstantKeyValue(9) Then
            direction = d8
            Select Case direction
                Case _AltHypoDirection2.NotSet, _AltHypoDirection2.TwoSided
                    ' Two-sided and unset directions use the absolute log of N1 alone and scale
                    ' the critical value by sdZ/sdY. Example: s 100, |log N1| 0.2 and sdY 0.5 give
                    ' zEffect = 10 * 0.2 / 0.5 = 4.
                    zEffect = Math.Sqrt(s) * Math.Abs(Math.Log(N1)) / sdY
                    GoTo L5
L4:
                    ' zArg must be set by its step before the step that evaluates it runs; the
                    ' last step jumps to the clamp at L9.
                    intStep = intStep Xor ConstantTable2.ConstantHashValue(52)
                    Select Case intStep
                        Case 176
                            power = ApproximationMath.StandardNormalCdf(zArg)
                            intStep = 31
                            GoTo L4

                        Case 177
                            zArg = zEffect - sdZ / sdY * zAlpha
                            intStep = 29
                            GoTo L4

                        Case 178
                            GoTo L9
                    End Select
L5:
                    intStep = ConstantTable2.ConstantHashValue(30)
                    GoTo L4

                Case _AltHypoDirection2.Up
                    ' Up uses log N1 minus log N2, so an N1 above N2 gives a positive effect; here
                    ' the critical value is subtracted unscaled.
                    zEffect = Math.Sqrt(s) * (Math.Log(N1) - Math.Log(N2)) / sdY
                    zArg = zEffect - zAlpha
                    power = ApproximationMath.StandardNormalCdf(zArg)

                Case _AltHypoDirection2.Down
                    ' Down mirrors Up with the two logs swapped, so an N2 above N1 gives the
                    ' positive effect.
                    zEffect = Math.Sqrt(s) * (Math.Log(N2) - Math.Log(N1)) / sdY
                    zArg = zEffect - zAlpha
                    power = ApproximationMath.StandardNormalCdf(zArg)

                Case _AltHypoDirection2.Equivalence
                    ' Equivalence uses est itself as the share, not est / n0, so zAlpha has to be
                    ' recomputed by its own step before zArg is formed.
                    alphaShare = est
                    GoTo L7
L6:
                    intEquiv = intEquiv Xor ConstantTable2.ConstantHashValue(636)
                    Select Case intEquiv
                        Case -171
                            ' Two steps assign zEffect, one from log N2 and one from log n; the
                            ' value that counts is whichever of them the dispatcher runs last
                            ' before zArg is computed.
                            zEffect = Math.Sqrt(s) * (Math.Log(N2) - Math.Log(N1)) / sdY
                            intEquiv = -24
                            GoTo L6

                        Case -170
                            power = ApproximationMath.StandardNormalCdf(zArg)
                            intEquiv = -25
                            GoTo L6

                        Case -169
                            zEffect = Math.Sqrt(s) * (Math.Log(n) - Math.Log(N1)) / sdY
                            intEquiv = -22
                            GoTo L6

                        Case -168
                            zArg = zEffect - zAlpha
                            intEquiv = -26
                            GoTo L6

                        Case -167
                            zAlpha = Math.Abs(ApproximationMath.StandardNormalQuantile(alphaShare))
                            intEquiv = -27
                            GoTo L6

                        Case -166
                            GoTo L8
                    End Select
L7:
                    intEquiv = PASS_2025.ShapeFrm2.ComputeSelectorCode(124)
                    GoTo L6
L8:
                    ' The equivalence result is the distribution value at zEffect - zAlpha minus
                    ' the value at zEffect + zAlpha, and the clamp that follows then bounds this
                    ' difference.
                    lowerPower = power
                    zArg = zEffect + zAlpha
                    power = lowerPower - ApproximationMath.StandardNormalCdf(zArg)
            End Select
L9:
            ' This clamp applies to every direction, but the marker branch bypasses it.
            If power < ConstantTable2.ConstantKeyValue(5) Then power = ConstantTable2.ConstantKeyValue(5)
            If power > ConstantTable2.ConstantKeyValue(0) Then power = ConstantTable2.ConstantKeyValue(0)
        Else
            power = ConstantTable2.ConstantKeyValue(9)
        End If
        GoTo L11

L10:
        intSelect = -26
        GoTo L0

L11:
        Return power
    End Function

    ''' <summary>
    ''' Chooses the alternative direction for a ratio solve. AltHypo2 offsets 1 and 2 map straight
    ''' to fixed direction codes. Offset 0 either picks a code from SolveFor and Search or scans
    ''' every level and parameter, letting ArrayHelpers.ResolveAlternativeDirection update
    ''' DirSelected from each value and its level's sArray entry. Any other offset leaves
    ''' DirSelected as the caller passed it.
    ''' </summary>
    Private Sub DetermineRatioDirection(ByVal iArray() As Integer, ByVal BtfArray() As Double, ByVal sArray() As Double, ByVal yArray() As Double, ByVal p1type As PowerTypes.PassProp1Type, ByRef DirSelected As _AltHypoDirection2)

        Dim intMaxLev As Integer
        Dim intLev As Integer
        Dim intParms As Integer
        Dim iOpCode As Integer
        Dim iRoute As Integer
        Dim iSwitch As Integer
        Dim e_yArray() As Double

        Select Case CInt(p1type.AltHypo2) - ConstantTable2.ConstantHashValue(1)
            Case 0
                ' When SolveFor equals ConstantHashValue(1), no scan runs: a Search equal to
                ' ConstantHashValue(2) selects that code, and any other Search selects
                ' ConstantHashValue(1).
                If p1type.SolveFor = ConstantTable2.ConstantHashValue(1) Then
                    If p1type.Search = ConstantTable2.ConstantHashValue(2) Then
                        DirSelected = CType(ConstantTable2.ConstantHashValue(2), _AltHypoDirection2)
                        Exit Sub
                    End If
                    DirSelected = CType(ConstantTable2.ConstantHashValue(1), _AltHypoDirection2)
                    Exit Sub
                End If

                ' The work array is sized by the parameter count in iArray(ConstantHashValue(1)),
                ' which is also the upper bound of the inner loop below.
                ReDim e_yArray(iArray(ConstantTable2.ConstantHashValue(1)))
                GoTo L5
L0:
                iOpCode = iOpCode Xor ConstantTable2.ConstantHashValue(637)
                GoTo L4
L1:
                iRoute = iRoute Xor ConstantTable2.ConstantHashValue(681)
                GoTo L3
L2:
                iSwitch = iSwitch Xor ConstantTable2.ConstantHashValue(633)
                Select Case iSwitch
                    Case -170
                        GoTo L4

                    Case -169
                        Select Case iRoute
                            Case 179
                                GoTo L5

                            Case 180
                                GoTo L6

                            Case 181
                                GoTo L7
                        End Select

                        iSwitch = -31
                        GoTo L2

                    Case -168
                        GoTo L1
                End Select
L3:
                iSwitch = SampleSizeCalculator2.SelectConstant(81)
                GoTo L2
L4:
                iRoute = ConstantTable2.ConstantHashValue(2)
                iSwitch = -17
                GoTo L2
L5:
                iOpCode = ConstantTable2.ConstantHashValue(48)
                iRoute = 3
                GoTo L1
L6:
                ' intLev and intMaxLev are each set by their own step, and both must be assigned
                ' before the scanning step runs; the scan then leaves the sub when it finishes.
                Select Case iOpCode
                    Case 181
                        intMaxLev = iArray(ConstantTable2.ConstantHashValue(8))
                        iOpCode = 14
                        GoTo L0

                    Case 182
                        intLev = ConstantTable2.ConstantHashValue(1)
                        iOpCode = 15
                        GoTo L0

                    Case 183
                        ' Levels run from ConstantHashValue(1) up to iArray(ConstantHashValue(8))
                        ' in steps of ConstantHashValue(1), and every parameter is visited at each
                        ' level.
                        Do While intLev <= intMaxLev
                            For intParms = ConstantTable2.ConstantHashValue(1) To iArray(ConstantTable2.ConstantHashValue(1))
                                If p1type.WhichParms = ConstantTable2.ConstantHashValue(1) Then
                                    ' With WhichParms equal to ConstantHashValue(1), each BtfArray
                                    ' value is divided by the level's yArray entry before the
                                    ' comparison; otherwise it is used as it is. Example: 0.6 over
                                    ' 0.3 gives 2. A zero yArray entry yields infinity or NaN, not
                                    ' an exception.
                                    e_yArray(intParms) = BtfArray(intParms) / yArray(intLev)
                                Else
                                    e_yArray(intParms) = BtfArray(intParms)
                                End If

                                ' The current DirSelected is passed back into each call, so every
                                ' call can build on the direction chosen so far.
                                DirSelected = ArrayHelpers.ResolveAlternativeDirection(e_yArray(intParms), sArray(intLev), DirSelected)

                                ' A result equal to ConstantHashValue(12) ends the whole scan at
                                ' once, so the remaining parameters and levels are never examined.
                                If DirSelected = ConstantTable2.ConstantHashValue(12) Then Exit Sub
                            Next
                            intLev = intLev + ConstantTable2.ConstantHashValue(1)
                        Loop

                        Exit Sub

                    Case Else
                        iRoute = 5
                        GoTo L1
                End Select
L7:
                GoTo L0

            ' Offsets 1 and 2 set fixed codes without reading any of the arrays.
            Case 1
                DirSelected = CType(ConstantTable2.ConstantHashValue(7), _AltHypoDirection2)

            Case 2
                DirSelected = CType(ConstantTable2.ConstantHashValue(15), _AltHypoDirection2)
        End Select
    End Sub

    ''' <summary>
    ''' Builds the ratio hypothesis wording into fgtj2 from StringTable pieces: i_ chooses one of
    ''' two symbol pieces, and the direction offset chooses the pattern in which that symbol is
    ''' repeated. Any offset not handled below leaves fgtj2 unchanged.
    ''' </summary>
    Private Sub BuildRatioHypothesisText(ByRef d_ As _AltHypoDirection2, ByRef i_ As Integer, ByRef fgtj2 As String)

        Dim fgj As String
        Dim fgj2 As String
        Dim intIndxGT As Integer
        Dim intRoute As Integer
        Dim lngSelectQ As Integer
        fgj = ""
        fgj2 = ""

        ' Only an i_ of zero selects the first piece; any non-zero value selects the second.
        If i_ = 0 Then
            fgj = StringTable.GetString(1791215)
        Else
            fgj = StringTable.GetString(1791305)
        End If

        Select Case CInt(d_) - ConstantTable2.ConstantHashValue(1)
            Case 0
                fgtj2 = StringTable.GetString(1791407) & fgj & StringTable.GetString(1791929) & fgj

            Case 1
                fgtj2 = StringTable.GetString(1789978) & fgj & StringTable.GetString(1790205) & fgj

            Case 2
                fgtj2 = StringTable.GetString(1789978) & fgj & StringTable.GetString(1790205) & fgj & StringTable.GetString(1790302) & fgj & StringTable.GetString(1791929) & fgj

            Case 4
                ' Offset 4 overwrites the i_-based piece, so i_ has no effect here, and it also
                ' adds a second piece fgj2. The step that assigns fgj2 must run before the
                ' concatenating step, otherwise the text is built with fgj2's initial value.
                fgj = StringTable.GetString(1813489)
                GoTo L5
L0:
                intIndxGT = intIndxGT Xor ConstantTable2.ConstantHashValue(50)
                GoTo L4
L1:
                intRoute = intRoute Xor ConstantTable2.ConstantHashValue(61)
                GoTo L3
L2:
                lngSelectQ = lngSelectQ Xor ConstantTable2.ConstantHashValue(678)
                Select Case lngSelectQ
                    Case 174
                        GoTo L4

                    Case 175
                        Select Case intRoute
                            Case 180
                                GoTo L5

                            Case 181
                                GoTo L6

                            Case 182
                                GoTo L7
                        End Select

                        lngSelectQ = 27
                        GoTo L2

                    Case 176
                        GoTo L1
                End Select
L3:
                lngSelectQ = ConstantTable2.ConstantHashValue(66)
                GoTo L2
L4:
                intRoute = ConstantTable2.ConstantHashValue(7)
                lngSelectQ = 5
                GoTo L2
L5:
                intIndxGT = PASS_2025.ShapeFrm2.ComputeSelectorCode(116)
                intRoute = 7
                GoTo L1
L6:
                ' Steps are chosen by intIndxGT after the XOR with ConstantHashValue(50); reaching
                ' the exit step returns, leaving fgtj2 as last assigned.
                Select Case intIndxGT
                    Case -184
                        fgtj2 = StringTable.GetString(1789978) & fgj & StringTable.GetString(1813494) & fgj2 & StringTable.GetString(1813477) & fgj & StringTable.GetString(1811506) & fgj2
                        intIndxGT = -26
                        GoTo L0

                    Case -183
                        fgj2 = StringTable.GetString(1811493)
                        intIndxGT = -28
                        GoTo L0

                    Case -182
                        Exit Sub

                    Case Else
                        intRoute = 5
                        GoTo L1
                End Select
L7:
                GoTo L0

            Case 3
                fgtj2 = StringTable.GetString(1816656) & fgj & StringTable.GetString(1817430) & fgj
        End Select

    End Sub

    ''' <summary>
    ''' Builds the ratio test wording into fgtj2 the same way: i_ picks the symbol piece, and the
    ''' direction offset picks how often that piece is inserted. Offset 4 uses one fixed piece with
    ''' no symbol, and any other offset leaves fgtj2 unchanged.
    ''' </summary>
    Private Sub BuildRatioTestText(ByRef d_ As _AltHypoDirection2, ByRef i_ As Integer, ByRef fgtj2 As String)

        Dim fgj As String
        fgj = ""

        If i_ = 0 Then
            fgj = StringTable.GetString(1816078)
        Else
            fgj = StringTable.GetString(1808760)
        End If

        Select Case CInt(d_) - ConstantTable2.ConstantHashValue(1)
            Case 0
                fgtj2 = StringTable.GetString(1808754) & fgj & StringTable.GetString(1808742) & fgj & StringTable.GetString(1808719)

            Case 1
                fgtj2 = StringTable.GetString(1808705) & fgj & StringTable.GetString(1808821) & fgj & StringTable.GetString(1808719)

            Case 2
                fgtj2 = StringTable.GetString(1808705) & fgj & StringTable.GetString(1808821) & fgj & StringTable.GetString(1808776) & fgj & StringTable.GetString(1808742) & fgj & StringTable.GetString(1808719)

            Case 4
                fgtj2 = StringTable.GetString(1808883)

            Case 3
                fgtj2 = StringTable.GetString(1808921) & fgj & StringTable.GetString(1808907) & fgj & StringTable.GetString(1808719)
        End Select

    End Sub

End Module

''' <summary>
''' Holds the difference-scale counterparts: column preparation with bounded values, difference
''' conversion, power from linear differences, and direction resolution by subtraction.
''' </summary>
Module PowerSolvers

    ''' <summary>
    ''' Mirrors PrepareRatioParameters for differences: level2 is read before the machine starts,
    ''' the dispatch offset is ConstantHashValue(2039), and PowerCalculator10.DeriveBoundedValue
    ''' calls fill boundedEighth and boundedSixth. lowerLimit and upperLimit end as the marker on
    ''' every completion.
    ''' </summary>
    Private Sub PrepareDifferenceParameters(ByRef solveCase As Integer, ByRef errorCode As Integer, ByRef warningCode As Integer, ByRef column As Integer, ByRef lowerLimit As Double, ByRef upperLimit As Double, ByRef first As Double, ByRef second As Double, ByRef boundedSixth As Double, ByRef boundedEighth As Double, ByRef difference As Double, ByRef level6 As Double, ByRef scale As Double, ByRef level7 As Double, ByRef level15 As Double, ByRef level12 As Double, ByRef level2 As Double, ByRef values As Double(,), ByRef complement As Double, ByRef p0p1Type1 As PowerTypes.PassProp1Type)

        Dim caseValue As Integer
        Dim counter As Integer
        Dim secondCounter As Integer
        Dim stateA As Integer
        Dim stateB As Integer
        Dim stateC As Integer

        errorCode = ConstantTable2.ConstantHashValue(0)
        warningCode = ConstantTable2.ConstantHashValue(0)

        level2 = values(ConstantTable2.ConstantHashValue(2), column)

        level12 = values(ConstantTable2.ConstantHashValue(12), column)
        If level12 < ConstantTable2.ConstantKeyValue(0) Then level12 = ConstantTable2.ConstantKeyValue(0)
        level7 = values(ConstantTable2.ConstantHashValue(7), column)
        GoTo L1

L0:
        stateA = stateA Xor ConstantTable2.ConstantHashValue(637)
        Select Case stateA
            Case 175
                level15 = values(ConstantTable2.ConstantHashValue(15), column)
                stateA = 8
                GoTo L0

            Case 176
                complement = ConstantTable2.ConstantKeyValue(0) - level15
                stateA = 10
                GoTo L0

            Case 177
                ' Offset 0 uses both rows; offsets 1 and 2 take the route at L3, offset 3 takes
                ' the route at L6, and any other offset lets the machine continue.
                Select Case caseValue - ConstantTable2.ConstantHashValue(2039)
                    Case 0
                        GoTo L2

                    Case 1, 2
                        GoTo L3

                    Case 3
                        GoTo L6
                End Select

                stateA = 11
                GoTo L0

            Case 178
                caseValue = solveCase
                stateA = 9
                GoTo L0

            Case 179
                GoTo L10
        End Select

L1:
        stateA = ConstantTable2.ConstantHashValue(86)
        GoTo L0

L2:
        ConvertDifferenceParameters(p0p1Type1.WhichParms, values(ConstantTable2.ConstantHashValue(1), column), values(ConstantTable2.ConstantHashValue(8), column), first, second, difference, level2)

        ' This route has no separate scale, so scale is fixed to ConstantKeyValue(5) and
        ' boundedEighth is second, unmodified.
        scale = ConstantTable2.ConstantKeyValue(5)
        boundedEighth = second
        GoTo L10

L3:
        ' counter is reset before the machine at L4, so the DeriveBoundedValue call there starts
        ' from ConstantHashValue(0).
        counter = ConstantTable2.ConstantHashValue(0)
        GoTo L5

L4:
        stateB = stateB Xor ConstantTable2.ConstantHashValue(208)
        Select Case stateB
            Case -173
                scale = values(ConstantTable2.ConstantHashValue(8), column)
                stateB = -27
                GoTo L4

            Case -172
                ' ConstantKeyValue(11) is passed as the second input instead of row
                ' ConstantHashValue(8), which this route reads separately as scale and as the
                ' source for boundedEighth.
                ConvertDifferenceParameters(p0p1Type1.WhichParms, values(ConstantTable2.ConstantHashValue(1), column), ConstantTable2.ConstantKeyValue(11), first, second, difference, level2)
                stateB = -32
                GoTo L4

            Case -171
                secondCounter = ConstantTable2.ConstantHashValue(0)
                ' secondCounter is reset right before the call, so both counters enter
                ' DeriveBoundedValue at ConstantHashValue(0); the call reads row
                ' ConstantHashValue(8) and writes boundedEighth.
                PowerCalculator10.DeriveBoundedValue(counter, ConstantTable2.ConstantHashValue(1), values(ConstantTable2.ConstantHashValue(8), column), ConstantTable2.ConstantKeyValue(11), boundedEighth, secondCounter)
                stateB = -25
                GoTo L4

            Case -170
                GoTo L10
        End Select

L5:
        stateB = PASS_2025.ShapeFrm2.ComputeSelectorCode(122)
        GoTo L4

L6:
        ' On this route the two counters swap places between calls, and each call resets the
        ' counter it passes last just before calling; the counter passed first relies on this
        ' reset or on the step that sets counter to ConstantHashValue(0).
        secondCounter = ConstantTable2.ConstantHashValue(0)
        GoTo L8

L7:
        stateC = stateC Xor ConstantTable2.ConstantHashValue(50)
        Select Case stateC
            Case -178
                ConvertDifferenceParameters(p0p1Type1.WhichParms, values(ConstantTable2.ConstantHashValue(1), column), ConstantTable2.ConstantKeyValue(11), first, second, difference, level2)
                stateC = -2
                GoTo L7

            Case -177
                counter = ConstantTable2.ConstantHashValue(0)
                PowerCalculator10.DeriveBoundedValue(secondCounter, ConstantTable2.ConstantHashValue(1), values(ConstantTable2.ConstantHashValue(8), column), ConstantTable2.ConstantKeyValue(11), boundedEighth, counter)
                stateC = TrialBoundsThree.GetCaseValue(97)
                GoTo L7

            Case -176
                secondCounter = ConstantTable2.ConstantHashValue(0)
                ' Row ConstantHashValue(6) feeds boundedSixth, and this is the only place in the
                ' shown code where boundedSixth is written.
                PowerCalculator10.DeriveBoundedValue(counter, ConstantTable2.ConstantHashValue(1), values(ConstantTable2.ConstantHashValue(6), column), ConstantTable2.ConstantKeyValue(11), boundedSixth, secondCounter)
                stateC = -30
                GoTo L7

            Case -175
                counter = ConstantTable2.ConstantHashValue(0)
                stateC = -4
                GoTo L7

            Case -174
                level6 = values(ConstantTable2.ConstantHashValue(6), column)
                stateC = -1
                GoTo L7

            Case -173
                GoTo L9
        End Select

L8:
        stateC = PASS_2025.ShapeFrm2.ComputeSelectorCode(117)
        GoTo L7

L9:
        ' Reached only after the last step of the offset-3 machine; execution then falls through
        ' to the limits.
        scale = values(ConstantTable2.ConstantHashValue(8), column)

L10:
        lowerLimit = ConstantTable2.ConstantKeyValue(9)
        upperLimit = ConstantTable2.ConstantKeyValue(9)

    End Sub

    ''' <summary>
    ''' Converts a pair on the difference scale. With code ConstantHashValue(1) it takes g11 and h11
    ''' as first and second and subtracts them into k11; with ConstantHashValue(2) it takes g11 as
    ''' the difference and h11 as second and adds them back into first. Only i11, j11 and k11 are
    ''' written, and the routing works as in ConvertRatioParameters.
    ''' </summary>
    Private Sub ConvertDifferenceParameters(ByRef whichParms As Integer, ByRef g11 As Double, ByRef h11 As Double, ByRef i11 As Double, ByRef j11 As Double, ByRef k11 As Double, ByRef l11 As Double)
        Dim intParms As Integer
        Dim intSelect As Integer
        Dim intCase As Integer
        Dim intRoute As Integer
        intParms = whichParms
        GoTo L6

L0:
        intSelect = intSelect Xor ConstantTable2.ConstantHashValue(681)
        GoTo L4

L1:
        intCase = intCase Xor ConstantTable2.ConstantHashValue(50)
        GoTo L3

L2:
        intRoute = intRoute Xor ConstantTable2.ConstantHashValue(61)
        Select Case intRoute
            Case -179
                GoTo L4

            Case -178
                Select Case intCase
                    Case 176
                        GoTo L5

                    Case 177
                        GoTo L6

                    Case 178
                        GoTo L7
                End Select

                intRoute = -4
                GoTo L2

            Case -177
                GoTo L1
        End Select

L3:
        intRoute = Support.ValueSource.SeedKey(80)
        GoTo L2

L4:
        intCase = ConstantTable2.ConstantHashValue(30)
        intRoute = -2
        GoTo L2

L5:
        Select Case intSelect
            Case 170
                If intParms = ConstantTable2.ConstantHashValue(2) Then GoTo L9
                intSelect = 26
                GoTo L0

            Case 171
                If intParms = ConstantTable2.ConstantHashValue(1) Then GoTo L8
                intSelect = 28
                GoTo L0

            Case 172
                ' Reaching this exit leaves i11, j11 and k11 as the caller passed them.
                Exit Sub

            Case Else
                intCase = 29
                GoTo L1
        End Select

L6:
        intSelect = ConstantTable2.ConstantHashValue(102)
        intCase = 30
        GoTo L1

L7:
        GoTo L0

L8:
        i11 = g11
        j11 = h11

        ' Example: g11 0.50 and h11 0.30 give k11 0.20. If either input equals the
        ' ConstantKeyValue(9) marker, k11 becomes the marker, although i11 and j11 are still
        ' copied.
        If g11 <> ConstantTable2.ConstantKeyValue(9) And h11 <> ConstantTable2.ConstantKeyValue(9) Then
            k11 = i11 - j11
            Exit Sub
        End If

        k11 = ConstantTable2.ConstantKeyValue(9)
        Exit Sub

L9:
        k11 = g11
        j11 = h11

        If g11 <> ConstantTable2.ConstantKeyValue(9) And h11 <> ConstantTable2.ConstantKeyValue(9) Then
            ' Example: a difference of 0.20 and a second of 0.30 rebuild i11 as 0.50; a marker
            ' input sets both i11 and k11 to the marker.
            i11 = g11 + j11
            Exit Sub
        End If

        i11 = ConstantTable2.ConstantKeyValue(9)
        k11 = ConstantTable2.ConstantKeyValue(9)

    End Sub

    ''' <summary>
    ''' Returns an approximate power for a difference. The share smd / n0 becomes a critical value
    ''' ms, the effect estvar is sqrt(ConstantKeyValue(8) * jj) times a difference of N values
    ''' divided by D1, and StandardNormalCdf at estvar - ms gives the result. That result is clamped
    ''' between ConstantKeyValue(5) and ConstantKeyValue(0), and unlike the ratio version there is
    ''' no marker check.
    ''' </summary>
    Private Function ComputeDifferencePower(ByRef d11 As _AltHypoDirection2, ByRef jj As Double, ByRef n As Double, ByRef N2 As Double, ByRef N1 As Double, ByRef D1 As Double, ByRef smd As Double, ByRef n0 As Integer) As Double

        Dim est As Double
        Dim estvar As Double
        Dim t As Double
        Dim ms As Double
        Dim l1 As Double
        Dim u As Double
        Dim direction As _AltHypoDirection2
        Dim intUp As Integer
        Dim intDown As Integer
        Dim intEquiv As Integer

        ' Floating-point division: an n0 of 0 gives infinity or NaN, not an exception.
        est = smd / n0
        ms = Math.Abs(ApproximationMath.StandardNormalQuantile(est))
        direction = d11

        Select Case direction
            Case _AltHypoDirection2.NotSet, _AltHypoDirection2.TwoSided
                ' Two-sided and unset directions use |N1| alone. Example: ConstantKeyValue(8) * jj
                ' of 25, N1 0.4 and D1 1.0 give estvar 5 * 0.4 = 2; with ms 1.5, t = 0.5.
                estvar = Math.Sqrt(ConstantTable2.ConstantKeyValue(8) * jj) * Math.Abs(N1) / D1
                t = estvar - ms
                l1 = ApproximationMath.StandardNormalCdf(t)

            Case _AltHypoDirection2.Up
                ' Up uses N1 - N2; the machine below must set t before the step that evaluates it,
                ' and its final step jumps to the clamp.
                estvar = Math.Sqrt(ConstantTable2.ConstantKeyValue(8) * jj) * (N1 - N2) / D1
                GoTo L1
L0:
                intUp = intUp Xor ConstantTable2.ConstantHashValue(208)
                Select Case intUp
                    Case 174
                        l1 = ApproximationMath.StandardNormalCdf(t)
                        intUp = 3
                        GoTo L0

                    Case 175
                        t = estvar - ms
                        intUp = 29
                        GoTo L0

                    Case 176
                        GoTo L7
                End Select
L1:
                intUp = ConstantTable2.ConstantHashValue(30)
                GoTo L0

            Case _AltHypoDirection2.Down
                ' Down swaps the operands to N2 - N1, so the sign of the effect reverses relative
                ' to Up.
                estvar = Math.Sqrt(ConstantTable2.ConstantKeyValue(8) * jj) * (N2 - N1) / D1
                GoTo L3
L2:
                intDown = intDown Xor ConstantTable2.ConstantHashValue(49)
                Select Case intDown
                    Case -170
                        t = estvar - ms
                        intDown = -4
                        GoTo L2

                    Case -169
                        l1 = ApproximationMath.StandardNormalCdf(t)
                        intDown = -13
                        GoTo L2

                    Case -168
                        GoTo L7
                End Select
L3:
                intDown = TrialBoundsThree.GetCaseValue(97)
                GoTo L2

            Case _AltHypoDirection2.Equivalence
                ' Equivalence uses smd itself as the share, so ms is recomputed by its own step
                ' before t is formed.
                est = smd
                GoTo L5
L4:
                intEquiv = intEquiv Xor ConstantTable2.ConstantHashValue(52)
                Select Case intEquiv
                    Case -183
                        ms = Math.Abs(ApproximationMath.StandardNormalQuantile(est))
                        intEquiv = -31
                        GoTo L4

                    Case -182
                        t = estvar - ms
                        intEquiv = -32
                        GoTo L4

                    Case -181
                        ' Two steps assign estvar, one from n - N1 and one from N2 - N1; whichever
                        ' runs last before t is computed decides the effect.
                        estvar = Math.Sqrt(ConstantTable2.ConstantKeyValue(8) * jj) * (n - N1) / D1
                        intEquiv = -29
                        GoTo L4

                    Case -180
                        estvar = Math.Sqrt(ConstantTable2.ConstantKeyValue(8) * jj) * (N2 - N1) / D1
                        intEquiv = PASS_2025.ShapeFrm2.ComputeSelectorCode(118)
                        GoTo L4

                    Case -179
                        l1 = ApproximationMath.StandardNormalCdf(t)
                        intEquiv = -26
                        GoTo L4

                    Case -178
                        GoTo L6
                End Select
L5:
                intEquiv = SampleSizeCalculator2.SelectConstant(73)
                GoTo L4
L6:
                ' The equivalence result is the value at estvar - ms minus the value at estvar +
                ' ms, and it is then clamped like the other directions.
                u = l1
                t = estvar + ms
                l1 = u - ApproximationMath.StandardNormalCdf(t)
        End Select

L7:
        ' This clamp is applied on every path, because each direction ends by falling or jumping
        ' to L7.
        If l1 < ConstantTable2.ConstantKeyValue(5) Then l1 = ConstantTable2.ConstantKeyValue(5)
        If l1 > ConstantTable2.ConstantKeyValue(0) Then l1 = ConstantTable2.ConstantKeyValue(0)
        Return l1

    End Function

    ''' <summary>
    ''' Resolves the direction for differences with the same structure as DetermineRatioDirection.
    ''' The differences are that, when WhichParms equals ConstantHashValue(1), each parameter is
    ''' reduced by subtracting the level's y value rather than dividing by it, and values are held
    ''' in an Object array and read back with CDbl. Unhandled offsets leave holdDir as passed.
    ''' </summary>
    Private Sub DetermineDifferenceDirection(ByVal _tmiArray As Integer(), ByVal _tmiBeta As Double(), ByVal p_tmSd As Double(), ByVal p_tmYPoint As Double(), ByVal _aBetaPt1 As PowerTypes.PassProp1Type, ByRef holdDir As _AltHypoDirection2)

        Dim intMaxLev As Integer
        Dim intLev As Integer
        Dim intParms As Integer
        Dim intSelect As Integer
        Dim intCase As Integer
        Dim intLoop As Integer
        Dim dblYPoint() As Object

        Select Case CInt(_aBetaPt1.AltHypo2) - ConstantTable2.ConstantHashValue(1)
            Case 0
                If _aBetaPt1.SolveFor = ConstantTable2.ConstantHashValue(1) Then
                    If _aBetaPt1.Search = ConstantTable2.ConstantHashValue(2) Then
                        holdDir = CType(ConstantTable2.ConstantHashValue(2), _AltHypoDirection2)
                        Exit Sub
                    End If
                    holdDir = CType(ConstantTable2.ConstantHashValue(1), _AltHypoDirection2)
                    Exit Sub
                End If

                ' The Object array is sized by the parameter count that also bounds the inner
                ' loop.
                ReDim dblYPoint(_tmiArray(ConstantTable2.ConstantHashValue(1)))
                GoTo L5
L0:
                intSelect = intSelect Xor ConstantTable2.ConstantHashValue(681)
                GoTo L4
L1:
                intCase = intCase Xor ConstantTable2.ConstantHashValue(191)
                GoTo L3
L2:
                intLoop = intLoop Xor ConstantTable2.ConstantHashValue(271)
                Select Case intLoop
                    Case -170
                        GoTo L4

                    Case -169
                        Select Case intCase
                            Case 178
                                GoTo L5

                            Case 179
                                GoTo L6

                            Case 180
                                GoTo L7
                        End Select

                        intLoop = -7
                        GoTo L2

                    Case -168
                        GoTo L1
                End Select
L3:
                intLoop = SampleSizeCalculator2.SelectConstant(84)
                GoTo L2
L4:
                intCase = ConstantTable2.ConstantHashValue(6)
                intLoop = -9
                GoTo L2
L5:
                intSelect = ConstantTable2.ConstantHashValue(2)
                intCase = 0
                GoTo L1
L6:
                Select Case intSelect
                    Case 179
                        intLev = ConstantTable2.ConstantHashValue(1)
                        intSelect = 3
                        GoTo L0

                    Case 180
                        intMaxLev = _tmiArray(ConstantTable2.ConstantHashValue(8))
                        intSelect = 5
                        GoTo L0

                    Case 181
                        Do While intLev <= intMaxLev
                            For intParms = ConstantTable2.ConstantHashValue(1) To _tmiArray(ConstantTable2.ConstantHashValue(1))
                                If _aBetaPt1.WhichParms = ConstantTable2.ConstantHashValue(1) Then
                                    ' Example: a _tmiBeta of 0.7 minus a p_tmYPoint of 0.5 gives
                                    ' 0.2 as the value compared.
                                    dblYPoint(intParms) = _tmiBeta(intParms) - p_tmYPoint(intLev)
                                Else
                                    dblYPoint(intParms) = _tmiBeta(intParms)
                                End If

                                holdDir = ArrayHelpers.ResolveAlternativeDirection(CDbl(dblYPoint(intParms)), p_tmSd(intLev), holdDir)
                                ' As in the ratio version, a result equal to ConstantHashValue(12)
                                ' stops the scan immediately.
                                If holdDir = ConstantTable2.ConstantHashValue(12) Then Exit Sub
                            Next
                            intLev = intLev + ConstantTable2.ConstantHashValue(1)
                        Loop

                        Exit Sub

                    Case Else
                        intCase = 6
                        GoTo L1
                End Select
L7:
                GoTo L0

            ' Offsets 1 and 2 set fixed codes without reading any of the arrays.
            Case 1
                holdDir = CType(ConstantTable2.ConstantHashValue(7), _AltHypoDirection2)

            Case 2
                holdDir = CType(ConstantTable2.ConstantHashValue(15), _AltHypoDirection2)
        End Select

    End Sub

End Module
