''' <summary>
''' Solves a two-group power calculation for one unknown at a time. CalculatePower turns N1, N2, L1,
''' L2, MuT, k, Alpha and Ratio into a normal-approximation power written to Power, and the search
''' routines probe it on a DeepCopy of the caller's structure. The searches read their target from
''' Power, which LoadRow fills, and on success overwrite it with the power achieved at the solved
''' value. A search first finds a bracket, by growing the trial value geometrically or, for one
''' SearchRatio direction, in equal steps, then narrows it. On failure it writes ConstantKeyValue(9)
''' into the solved fields.
''' </summary>
Module NegBin2Calcs

    ''' <summary>
    ''' Each member names one quantity of the structure; values 0 to 14 are distinct labels, and
    ''' Count, 15, equals how many come before it.
    ''' </summary>
    Private Enum NegBinParameter
        Unspecified = 0
        Power = 1
        Ratio = 2
        MuT = 3
        L1 = 4
        L2 = 5
        Delta = 6
        K = 7
        Alpha = 8
        N = 9
        N1 = 10
        NullVariance = 11
        R = 12
        Trial = 13
        Beta = 14
        Count = 15
    End Enum

    ''' <summary>
    ''' Finds the smallest N1 whose power meets the target in ssd.Power. UseR decides what n means:
    ''' in N2 mode it is N2 itself, in R mode N2 = N1·n, and in PercN1 mode N2 =
    ''' N1·(ConstantKeyValue(10) − n)/n. N2 is re-derived every time N1 changes because
    ''' CalculatePower uses N2/N1.
    ''' </summary>
    Private Sub SearchN1(ByVal n As Double, ByRef ssd As PassStructures.NegBin2Structure)
        Dim power2 As Double
        Dim rold As Double
        Dim pold As Double
        Dim i As Integer
        Dim rval As Double
        Dim usertype2 As Enums._UseRType
        Dim r As Integer

        ' rval keeps the last N1 that fell short; if the very first trial already meets the
        ' target, this initial value serves as the lower end of the bracket.
        rval = ConstantTable2.ConstantKeyValue(26)
        power2 = ConstantTable2.ConstantKeyValue(19)

        Dim ssder As PassStructures.NegBin2Structure
        Dim calp As Integer

        ' Trials run on a copy, so ssd.Power keeps the target through both loops.
        ssder = WindowHelpers.DeepCopy(ssd)
        calp = ConstantTable2.ConstantHashValue(0)

        ' find a lower bound
        For i = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)
            ' Here power2 holds the trial N1, not a power; it starts at ConstantKeyValue(19) and
            ' is multiplied by ConstantKeyValue(20) after each miss.
            ssder.N1 = power2
            Select Case ssder.UseR
                Case Enums._UseRType.N2
                    ssder.N2 = n
                Case Enums._UseRType.R
                    ssder.N2 = ssder.N1 * n
                Case Enums._UseRType.PercN1
                    ssder.N2 = ssder.N1 * (ConstantTable2.ConstantKeyValue(10) - n) / n
            End Select
            CalculatePower(ssder)

            If ssder.Power >= ssd.Power Then
                power2 = ssder.N1
                calp = ConstantTable2.ConstantHashValue(1)
                Exit For
            End If

            power2 = power2 * ConstantTable2.ConstantKeyValue(20)
            rval = ssder.N1
            ' Once a failing N1 exceeds GlobalState.MaxSearchValue the expansion stops with calp
            ' unset, which is reported as failure below.
            If rval > GlobalState.MaxSearchValue Then Exit For

        Next i
        ' No bracket was found, so N1, Power and Alpha all receive ConstantKeyValue(9) and N2 is
        ' left as it was.
        If calp <> ConstantTable2.ConstantHashValue(1) Then
            ssd.N1 = ConstantTable2.ConstantKeyValue(9)
            ssd.Power = ConstantTable2.ConstantKeyValue(9)
            ssd.Alpha = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        End If

        ' then a loop to find the actual power
        pold = ConstantTable2.ConstantKeyValue(20)
        rold = ConstantTable2.ConstantKeyValue(27)

        ' Each pass probes (rval + power2)/ConstantKeyValue(8). A probe that meets the target
        ' becomes the new upper end power2 with power pold; otherwise it becomes the new lower end
        ' rval with power rold. The loop ends when the two powers differ by less than
        ' ConstantKeyValue(29).
        For r = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
            ssder.N1 = (rval + power2) / ConstantTable2.ConstantKeyValue(8)
            usertype2 = ssder.UseR
            Select Case usertype2
                Case Enums._UseRType.N2
                    ssder.N2 = n
                Case Enums._UseRType.R
                    ssder.N2 = ssder.N1 * n
                Case Enums._UseRType.PercN1
                    ssder.N2 = ssder.N1 * (ConstantTable2.ConstantKeyValue(10) - n) / n
            End Select
            CalculatePower(ssder)

            If ssder.Power >= ssd.Power Then
                power2 = ssder.N1
                pold = ssder.Power
            Else
                rval = ssder.N1
                rold = ssder.Power
            End If
            If (pold - rold) < ConstantTable2.ConstantKeyValue(29) Then Exit For
        Next r
        ' Rounding up keeps N1 on the side of the bracket that met the target. N2 is recomputed
        ' from the rounded N1 but is not rounded itself in R or PercN1 mode, and the final
        ' CalculatePower overwrites ssd.Power with the achieved power.
        ssd.N1 = System.Math.Ceiling(power2)
        Select Case ssd.UseR
            Case Enums._UseRType.N2
                ssd.N2 = n
            Case Enums._UseRType.R
                ssd.N2 = ssd.N1 * n
            Case Enums._UseRType.PercN1
                ssd.N2 = ssd.N1 * (ConstantTable2.ConstantKeyValue(10) - n) / n
        End Select
        CalculatePower(ssd)

    End Sub

    ''' <summary>
    ''' Finds the smallest N2 meeting the target power for the N1 already in ssb. It uses the same
    ''' expand-then-narrow scheme as SearchN1, with rval as the end that meets the target and rold
    ''' as the end that falls short.
    ''' </summary>
    Private Sub SearchN2(ByRef ssb As PassStructures.NegBin2Structure)

        Dim rold As Double = ConstantTable2.ConstantKeyValue(26)
        Dim i As Integer
        Dim rval As Double
        Dim indicator As Integer

        Dim ssder As PassStructures.NegBin2Structure
        Dim zalp As Integer

        rval = ConstantTable2.ConstantKeyValue(19)
        ' UseR is reset on the caller's structure before copying, so this mode change remains
        ' after the call returns.
        ssb.UseR = CType(ConstantTable2.ConstantHashValue(0), Enums._UseRType)
        ssder = WindowHelpers.DeepCopy(ssb)
        zalp = ConstantTable2.ConstantHashValue(0)

        ' find a lower bound
        For i = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)
            ssder.N2 = rval
            CalculatePower(ssder)

            If ssder.Power >= ssb.Power Then
                rval = ssder.N2
                zalp = ConstantTable2.ConstantHashValue(1)
                Exit For
            End If

            rval = rval * ConstantTable2.ConstantKeyValue(20)

            rold = ssder.N2
            ' Passing GlobalState.MaxSearchValue leaves zalp unset and leads to the failure
            ' branch.
            If rold > GlobalState.MaxSearchValue Then Exit For
        Next i

        If zalp = ConstantTable2.ConstantHashValue(1) Then
            ' then a loop to find the actual power

            Dim jrr As Double = ConstantTable2.ConstantKeyValue(20)
            Dim pold2 As Double = ConstantTable2.ConstantKeyValue(27)

            ' jrr and pold2 hold the powers at the meeting and short ends; the probe point and the
            ' stopping gap match SearchN1.
            For indicator = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
                ssder.N2 = (rold + rval) / ConstantTable2.ConstantKeyValue(8)

                CalculatePower(ssder)

                If ssder.Power >= ssb.Power Then
                    rval = ssder.N2
                    jrr = ssder.Power
                Else
                    rold = ssder.N2
                    pold2 = ssder.Power
                End If
                If (jrr - pold2) < ConstantTable2.ConstantKeyValue(29) Then Exit For
            Next indicator
            ' Rounding up and then recomputing gives the caller an integer N2 together with its
            ' actual power.
            ssb.N2 = System.Math.Ceiling(rval)
            CalculatePower(ssb)
        Else
            ' On failure N2, Alpha and Power receive ConstantKeyValue(9).
            ssb.N2 = ConstantTable2.ConstantKeyValue(9)
            ssb.Alpha = ConstantTable2.ConstantKeyValue(9)
            ssb.Power = ConstantTable2.ConstantKeyValue(9)
        End If

    End Sub

    ''' <summary>
    ''' Only ss.Power is written. It is computed as StandardNormalCdf((√N1·|ln Ratio| −
    ''' zalpha·√varb)/√vara), where vara and varb are the two variance terms built below.
    ''' </summary>
    Private Sub CalculatePower(ByRef ss As PassStructures.NegBin2Structure)

        Dim ratio As Double
        Dim varb As Double
        Dim vara As Double
        Dim rrs As Double
        Dim zalpha As Double
        Dim testnorm As Integer
        Dim power2 As Double

        ' ratio is the group-size ratio N2/N1 and is distinct from ss.Ratio; for example N1 = 40
        ' and N2 = 80 give ratio 2. An N1 of zero makes it infinite or NaN.
        ratio = ss.N2 / ss.N1

2700:
        ' Both variance terms share the tail (ConstantKeyValue(0) + ratio)·k/ratio and differ only
        ' in the part built from MuT, L1 and L2.
        vara = ConstantTable2.ConstantKeyValue(0) / ss.MuT * (ConstantTable2.ConstantKeyValue(0) / ss.L1 + ConstantTable2.ConstantKeyValue(0) / (ratio * ss.L2)) + (ConstantTable2.ConstantKeyValue(0) + ratio) * ss.k / ratio

        ' NullVarianceType minus ConstantHashValue(1) picks the formula for varb. The middle case
        ' equals vara, and any other value leaves varb at zero.
        testnorm = ss.NullVarianceType

2720:   Select Case testnorm - ConstantTable2.ConstantHashValue(1)

            Case 0
                varb = (ConstantTable2.ConstantKeyValue(0) + ratio) / (ss.MuT * ratio * ss.L1) + (ConstantTable2.ConstantKeyValue(0) + ratio) * ss.k / ratio

            Case 1
                varb = ConstantTable2.ConstantKeyValue(0) / ss.MuT * (ConstantTable2.ConstantKeyValue(0) / ss.L1 + ConstantTable2.ConstantKeyValue(0) / (ratio * ss.L2)) + (ConstantTable2.ConstantKeyValue(0) + ratio) * ss.k / ratio

            Case 2
                varb = (ConstantTable2.ConstantKeyValue(0) + ratio) ^ ConstantTable2.ConstantKeyValue(8) / (ss.MuT * ratio * (ss.L1 + ratio * ss.L2)) + (ConstantTable2.ConstantKeyValue(0) + ratio) * ss.k / ratio

        End Select

3000:

        Dim cyw As Double

        ' AltHypo decides how alpha is turned into the level passed to StandardNormalQuantileCappedTolerance for the
        ' critical value zalpha.
        If CInt(ss.AltHypo) = ConstantTable2.ConstantHashValue(2) Then
            cyw = ConstantTable2.ConstantKeyValue(0) - ss.Alpha / ConstantTable2.ConstantKeyValue(8)
            zalpha = ApproximationMath.StandardNormalQuantileCappedTolerance(cyw)
        Else
            cyw = ConstantTable2.ConstantKeyValue(0) - ss.Alpha
            zalpha = ApproximationMath.StandardNormalQuantileCappedTolerance(cyw)
        End If

        ' Abs makes Ratio and its reciprocal give the same power, since ln(1/r) = −ln r. Ratio = 1
        ' leaves only −zalpha·√varb in the numerator, and a Ratio of zero or below makes Log
        ' return negative infinity or NaN.
        rrs = (System.Math.Sqrt(ss.N1) * System.Math.Abs(System.Math.Log(ss.Ratio)) - zalpha * System.Math.Sqrt(varb)) / System.Math.Sqrt(vara)

        power2 = ApproximationMath.StandardNormalCdf(rrs)

7350:

        ss.Power = power2

    End Sub

    ''' <summary>
    ''' Solves for the ss.Ratio that meets the target in ss.Power. L2 always moves with it as
    ''' Ratio·L1, because CalculatePower reads Ratio for the effect and L2 for the variances.
    ''' RatioSearchDirection picks the search, and any value outside both cases leaves ss untouched.
    ''' Success writes Power, Ratio and L2; failure sets all three to ConstantKeyValue(9).
    ''' </summary>
    Private Sub SearchRatio(ByRef ss As PassStructures.NegBin2Structure)

        Dim rratiobound As Double
        Dim rpower As Double
        Dim rratio As Double
        Dim ratio As Double
        Dim pold As Double
        Dim NegBin As PassStructures.NegBin2Structure = Nothing
        Dim calp As Integer
        Dim r As Integer
        Dim rtemp As Double
        Dim r2inc As Integer
        Dim ptemp As Double

        Select Case CInt(ss.RatioSearchDirection)

            Case 0

                ' Direction 0 steps upward from a fraction of the limit rratio toward it. Power
                ' must rise past the target before rratio is reached.
                rratio = ConstantTable2.ConstantKeyValue(2)
                rratiobound = rratio / ConstantTable2.ConstantKeyValue(19)
                NegBin = WindowHelpers.DeepCopy(ss)

                Do
                    NegBin.Ratio = rratiobound
3860:               NegBin.L2 = NegBin.Ratio * NegBin.L1
                    CalculatePower(NegBin)
                    ' Once a trial exceeds the target, rratiobound (meeting) and rratio (short)
                    ' bracket the answer and are narrowed as in the N searches, ending on
                    ' rratiobound.
                    If NegBin.Power > ss.Power Then

                        ' then a loop to find the actual power
                        rpower = ConstantTable2.ConstantKeyValue(27)
                        pold = ConstantTable2.ConstantKeyValue(20)
                        For r = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
                            NegBin.Ratio = (rratiobound + rratio) / ConstantTable2.ConstantKeyValue(8)
                            NegBin.L2 = NegBin.Ratio * NegBin.L1
                            CalculatePower(NegBin)
                            If NegBin.Power >= ss.Power Then
                                rratiobound = NegBin.Ratio
                                pold = NegBin.Power
                            Else
                                rratio = NegBin.Ratio
                                rpower = NegBin.Power
                            End If
                            If (pold - rpower) < ConstantTable2.ConstantKeyValue(29) Then Exit For
                        Next r
                        NegBin.Ratio = rratiobound
                        NegBin.L2 = NegBin.Ratio * NegBin.L1
                        CalculatePower(NegBin)
                        ss.Power = NegBin.Power
                        ss.Ratio = NegBin.Ratio
                        ss.L2 = NegBin.L2
                        Exit Sub

                    End If

                    ' rtemp fixes the step at the current trial ratio, so trials run at 2·rtemp,
                    ' 3·rtemp and so on until they reach rratio.
                    rtemp = rratiobound

                    ' ptemp remembers the previous step's power so that a drop while stepping can
                    ' be detected.
                    ptemp = NegBin.Power
                    For r2inc = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(2449)
                        rratiobound = rratiobound + rtemp
3930:                   If Not (rratiobound < rratio) Then
                            ' problem - never reach power2 (input by user) therefore expand
                            Exit Do
                        Else
                            NegBin.Ratio = rratiobound
                            NegBin.L2 = NegBin.Ratio * NegBin.L1
                            CalculatePower(NegBin)
                        End If
3950:                   If NegBin.Power >= ss.Power Then
                            ' A step that meets the target restarts the Do from its top, which
                            ' re-evaluates at this ratio and enters refinement when the power
                            ' exceeds the target.
                            rratiobound = NegBin.Ratio
                            Continue Do
                        ElseIf NegBin.Power < ptemp Then
                            ' The power has started falling without reaching the target, so
                            ' further steps are abandoned and the search fails.
                            Exit Do
                        End If
                        ptemp = NegBin.Power
                    Next r2inc

                    ' Using up the step count without meeting the target also ends in failure.
                    Exit Do
                Loop

                ' Every exit from the Do except the Exit Sub success path arrives here.
                ss.Power = ConstantTable2.ConstantKeyValue(9)
                ss.Ratio = ConstantTable2.ConstantKeyValue(9)
                ss.L2 = ConstantTable2.ConstantKeyValue(9)

            Case ConstantTable2.ConstantHashValue(1)

3300:
                ' find a lower bound
                ratio = ConstantTable2.ConstantKeyValue(91)
                rratio = ConstantTable2.ConstantKeyValue(20)
                NegBin = WindowHelpers.DeepCopy(ss)
                calp = ConstantTable2.ConstantHashValue(0)
                For r2inc = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)
3360:               NegBin.Ratio = rratio
                    NegBin.L2 = NegBin.Ratio * NegBin.L1
                    CalculatePower(NegBin)
                    If NegBin.Power >= ss.Power Then
3416:                   rratio = NegBin.Ratio
                        calp = ConstantTable2.ConstantHashValue(1)
                        Exit For
                    End If
                    rratio *= ConstantTable2.ConstantKeyValue(20)
                    ratio = NegBin.Ratio
                Next r2inc
                If calp = ConstantTable2.ConstantHashValue(1) Then

                    ' then a loop to find the actual power
                    pold = ConstantTable2.ConstantKeyValue(20)
                    rpower = ConstantTable2.ConstantKeyValue(27)
                    ' Narrowing keeps rratio on the side that meets the target, and the
                    ' recomputation at rratio afterwards supplies the reported power.
                    For r = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
3540:                   NegBin.Ratio = (ratio + rratio) / ConstantTable2.ConstantKeyValue(8)
                        NegBin.L2 = NegBin.Ratio * NegBin.L1
                        CalculatePower(NegBin)
                        If NegBin.Power >= ss.Power Then
                            rratio = NegBin.Ratio
                            pold = NegBin.Power
                        Else
                            ratio = NegBin.Ratio
                            rpower = NegBin.Power
                        End If
                        If (pold - rpower) < ConstantTable2.ConstantKeyValue(29) Then Exit For
                    Next r
                    NegBin.Ratio = rratio
                    NegBin.L2 = NegBin.Ratio * NegBin.L1
                    CalculatePower(NegBin)
                    ss.Power = NegBin.Power
                    ss.Ratio = NegBin.Ratio
                    ss.L2 = NegBin.L2
                Else
                    ss.Power = ConstantTable2.ConstantKeyValue(9)
                    ss.Ratio = ConstantTable2.ConstantKeyValue(9)
                    ss.L2 = ConstantTable2.ConstantKeyValue(9)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Solves for MuT the same way. mean is the short end, initially ConstantKeyValue(40), and
    ''' power2 is the trial MuT, starting at ConstantKeyValue(20) and multiplied by it after each
    ''' miss. Unlike the N searches there is no MaxSearchValue check and the result is not rounded.
    ''' Failure sets Power and MuT to ConstantKeyValue(9).
    ''' </summary>
    Private Sub SearchMuT(ByRef ssc As PassStructures.NegBin2Structure)

        Dim mean As Double = ConstantTable2.ConstantKeyValue(40)

        Dim power2 As Double = ConstantTable2.ConstantKeyValue(20)
        Dim rold As Double
        Dim pold As Double

        Dim ssder As PassStructures.NegBin2Structure = Nothing
        Dim calp As Integer
        Dim i As Integer
        Dim r As Integer

        ssder = WindowHelpers.DeepCopy(ssc)
        calp = ConstantTable2.ConstantHashValue(0)

        ' find a lower bound
        For i = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)
            ssder.MuT = power2

            CalculatePower(ssder)

            If ssder.Power >= ssc.Power Then
                power2 = ssder.MuT
                calp = ConstantTable2.ConstantHashValue(1)
                Exit For
            End If

            power2 = power2 * ConstantTable2.ConstantKeyValue(20)
            mean = ssder.MuT

        Next i

        If calp <> ConstantTable2.ConstantHashValue(1) Then
            ssc.Power = ConstantTable2.ConstantKeyValue(9)
            ssc.MuT = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        Else

            ' then a loop to find the actual power

            pold = ConstantTable2.ConstantKeyValue(20)
            rold = ConstantTable2.ConstantKeyValue(27)

            ' Uses the same probe and stopping rule as SearchN1, with power2 as the end that meets
            ' the target.
            For r = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
                ssder.MuT = (mean + power2) / ConstantTable2.ConstantKeyValue(8)
                CalculatePower(ssder)
                If ssder.Power >= ssc.Power Then
                    power2 = ssder.MuT
                    pold = ssder.Power
                Else
                    mean = ssder.MuT
                    rold = ssder.Power
                End If
                If (pold - rold) < ConstantTable2.ConstantKeyValue(29) Then Exit For
            Next r
            ' Recomputing at the final meeting end makes the returned Power match the returned
            ' MuT.
            ssder.MuT = power2
            CalculatePower(ssder)
            ssc.Power = ssder.Power
            ssc.MuT = ssder.MuT
        End If

    End Sub

    ''' <summary>
    ''' Fills ssc from column module0p of dataSet, taking each field from a fixed row index. The
    ''' Power read here is the target that the search routines later aim at.
    ''' </summary>
    Private Sub LoadRow(ByRef module0p As Integer, ByRef ssc As PassStructures.NegBin2Structure, ByRef dataSet As Double(,))
        Select Case ssc.UseR

            Case Enums._UseRType.N2
                ssc.N1 = dataSet(ConstantTable2.ConstantHashValue(2), module0p)
                ' N1 is clamped to at least ConstantKeyValue(0) in every mode before N2 is derived
                ' from it.
                If ssc.N1 < ConstantTable2.ConstantKeyValue(0) Then ssc.N1 = ConstantTable2.ConstantKeyValue(0)
                ssc.N2 = dataSet(ConstantTable2.ConstantHashValue(12), module0p)

            Case Enums._UseRType.PercN1
                ' In PercN1 mode the first row is a total and the second a share scaled by
                ' ConstantKeyValue(10). N2 is the remainder of the total after the clamped N1, so
                ' clamping can change N2.
                ssc.N1 = dataSet(ConstantTable2.ConstantHashValue(2), module0p) * dataSet(ConstantTable2.ConstantHashValue(12), module0p) / ConstantTable2.ConstantKeyValue(10)
                If ssc.N1 < ConstantTable2.ConstantKeyValue(0) Then ssc.N1 = ConstantTable2.ConstantKeyValue(0)
                ssc.N2 = System.Math.Abs(dataSet(ConstantTable2.ConstantHashValue(2), module0p) - ssc.N1)

            Case Enums._UseRType.R
                ssc.N1 = dataSet(ConstantTable2.ConstantHashValue(2), module0p)
                If ssc.N1 < ConstantTable2.ConstantKeyValue(0) Then ssc.N1 = ConstantTable2.ConstantKeyValue(0)
                ' In R mode the second row is a multiplier: N1 = 30 with a multiplier of 2 gives
                ' N2 = 60.
                ssc.N2 = ssc.N1 * dataSet(ConstantTable2.ConstantHashValue(12), module0p)
        End Select
1010:
        ' L1 is read first so that either derivation below can use it, and other L2EntryType
        ' values leave L2 and Ratio unchanged. For example, with L1 = 2 an entry of 3 gives Ratio
        ' 1.5 when it is read as L2, or L2 = 6 when it is read as Ratio.
        ssc.L1 = dataSet(ConstantTable2.ConstantHashValue(15), module0p)
1000:   Select Case ssc.L2EntryType

            Case ConstantTable2.ConstantHashValue(18)
                ssc.L2 = dataSet(ConstantTable2.ConstantHashValue(8), module0p)
                ssc.Ratio = ssc.L2 / ssc.L1

            Case ConstantTable2.ConstantHashValue(67)
                ssc.Ratio = dataSet(ConstantTable2.ConstantHashValue(8), module0p)
                ssc.L2 = ssc.Ratio * ssc.L1

        End Select
        ssc.k = dataSet(ConstantTable2.ConstantHashValue(6), module0p)
        ssc.MuT = dataSet(ConstantTable2.ConstantHashValue(7), module0p)
        ' Power here is the target for the searches, not a computed result.
        ssc.Power = dataSet(ConstantTable2.ConstantHashValue(1), module0p)
        ssc.Alpha = dataSet(ConstantTable2.ConstantHashValue(24), module0p)
    End Sub

End Module
