''' <summary>
''' Computes the power of a two-group comparison under the Cox and Oakes model with a Wald test, and
''' searches for the group sizes needed to reach a target power. ANDERGillInitialize loads one
''' AnderGillDType record from a column of the Numeric table, and ANDERGillCalculatePower turns that
''' record's N1 and N2 into PowerTrial. AndGillArgument searches over N1 with N2 tied to it through
''' RR. ANDERGillCalculateSample searches over N2 with N1 fixed. Each search runs trials on a deep
''' copy, brackets the target by growing the size and then narrowing the bracket, and only then
''' writes the chosen size back and recomputes power on the caller's record.
''' </summary>
Module SampleSizeMath2
#Region "Cox and Oakes model, Wald test"

    ''' <summary>
    ''' Positions in the first dimension of Numeric; ANDERGillInitialize mixes these with positions
    ''' obtained from ConstantTable2.ConstantHashValue.
    ''' </summary>
    Private Enum ParameterIndex
        Index0 = 0
        Power = 1
        Alpha = 2
        Index3 = 3
        Index4 = 4
        Index5 = 5
        Index6 = 6
        Index7 = 7
        K = 8
        Index9 = 9
        Index10 = 10
        Index11 = 11
        Index12 = 12
        Index13 = 13
        Index16 = 16
        Index17 = 17
        Index18 = 18
        T = 19
        Index21 = 21
        H0 = 24
        H1 = 25
        N = 26
        N1 = 27
        Index28 = 28
        R = 29
        Index30 = 30
    End Enum

    ''' <summary>
    ''' Reads the parameters of study Row from Numeric (parameter index first, row second) into
    ''' BobD, then derives N1, N2, N, P1 and P0. BobD.UseR must already be set by the caller,
    ''' because it decides how the Index3 and ConstantHashValue(7) entries become group sizes.
    ''' </summary>
    Private Sub ANDERGillInitialize(ByVal Row As Integer, ByRef BobD As PowerTypes.AnderGillDType, ByRef Numeric As Double(,))

        BobD.Finish = ConstantTable2.ConstantHashValue(0)
        BobD.iter = ConstantTable2.ConstantHashValue(0)
        BobD.Alpha = Numeric(ParameterIndex.Alpha, Row)
        BobD.Power = Numeric(ParameterIndex.Power, Row)
        BobD.Ta = Numeric(ConstantTable2.ConstantHashValue(31), Row)
        BobD.Tf = Numeric(ConstantTable2.ConstantHashValue(48), Row)
        ' ANDERGillCalculatePower relies on T always being Ta plus Tf, so both parts must be
        ' loaded before this sum.
        BobD.T = BobD.Ta + BobD.Tf
        BobD.Theta0 = Numeric(ConstantTable2.ConstantHashValue(8), Row)
        BobD.Theta1 = Numeric(ParameterIndex.Index7, Row)
        BobD.Phi1 = Numeric(ParameterIndex.Index10, Row)
        BobD.Phi2 = Numeric(ConstantTable2.ConstantHashValue(3), Row)
        BobD.Psi = Numeric(ParameterIndex.Index9, Row)
        BobD.K = Numeric(ParameterIndex.K, Row)
        BobD.Delta = Numeric(ConstantTable2.ConstantHashValue(15), Row)

        ' If UseR is not 0, 1 or 2, N1 and N2 keep whatever values the record already held.
        Select Case BobD.UseR
            Case 0
                BobD.N1 = Numeric(ParameterIndex.Index3, Row)
                If BobD.N1 < ConstantTable2.ConstantKeyValue(0) Then BobD.N1 = ConstantTable2.ConstantKeyValue(0)
                BobD.N2 = Numeric(ConstantTable2.ConstantHashValue(7), Row)
            Case 1
                BobD.N1 = Numeric(ParameterIndex.Index3, Row)
                If BobD.N1 < ConstantTable2.ConstantKeyValue(0) Then BobD.N1 = ConstantTable2.ConstantKeyValue(0)
                ' The second entry is a multiplier on N1, rounded up; for example N1 = 25 and an
                ' entry of 1.5 give N2 = Ceiling(37.5) = 38.
                BobD.N2 = Math.Ceiling(BobD.N1 * Numeric(ConstantTable2.ConstantHashValue(7), Row))
            Case 2
                ' The Index3 entry is a total here: N1 is its rounded-up share, and N2 is the
                ' absolute remainder, so N1 + N2 reproduces the total unless the clamp below
                ' raised N1.
                BobD.N1 = Math.Ceiling(Numeric(ParameterIndex.Index3, Row) * Numeric(ConstantTable2.ConstantHashValue(7), Row) / ConstantTable2.ConstantKeyValue(10))
                If BobD.N1 < ConstantTable2.ConstantKeyValue(0) Then BobD.N1 = ConstantTable2.ConstantKeyValue(0)
                BobD.N2 = Math.Abs(Numeric(ParameterIndex.Index3, Row) - BobD.N1)
        End Select
        BobD.N = BobD.N1 + BobD.N2

        BobD.P1 = BobD.N1 / BobD.N
        BobD.P0 = ConstantTable2.ConstantKeyValue(0) - BobD.P1

        ' Old1 and Old2 start at ConstantKeyValue(9), the same value that the searches write into
        ' failed results.
        BobD.Old1 = ConstantTable2.ConstantKeyValue(9)
        BobD.Old2 = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Turns the sizes N1 and N2 in BobD into an approximate power, stored in PowerTrial. It builds
    ''' two expected-information totals from Psi, K, Delta and the times Ta and Tf, combines them
    ''' with the group shares into a variance factor rb, and applies a normal approximation to the
    ''' Theta1 versus Theta0 log ratio.
    ''' </summary>
    Private Sub ANDERGillCalculatePower(ByRef BobD As PowerTypes.AnderGillDType)

        Dim total1, total2, scaled1, scaled2 As Double
        Dim startTerm1, accrualTerm1, startTerm2, accrualTerm2 As Double
        Dim exponentM, exponentN, exponentR, psiSquared As Double
        Dim share1, share2 As Double
        Dim rb As Double
        Dim Za As Double
        Dim Zab As Double
        Dim powerValue As Double

        ' N is recomputed here, so a caller may change only N1 or N2 before calling.
        BobD.N = BobD.N1 + BobD.N2

        total1 = ConstantTable2.ConstantKeyValue(5)
        total2 = ConstantTable2.ConstantKeyValue(5)
        scaled1 = ConstantTable2.ConstantKeyValue(5)
        scaled2 = ConstantTable2.ConstantKeyValue(5)
        startTerm1 = ConstantTable2.ConstantKeyValue(5)
        accrualTerm1 = ConstantTable2.ConstantKeyValue(5)
        startTerm2 = ConstantTable2.ConstantKeyValue(5)
        accrualTerm2 = ConstantTable2.ConstantKeyValue(5)
        exponentM = BobD.K + BobD.K
        exponentN = exponentM + ConstantTable2.ConstantKeyValue(0)
        exponentR = BobD.K + ConstantTable2.ConstantKeyValue(0)
        psiSquared = BobD.Psi * BobD.Psi

        ' When Delta differs from ConstantKeyValue(5), the terms use incomplete gamma values
        ' scaled by powers of Delta. Otherwise the else branch uses closed-form powers of T and Tf
        ' instead.
        If BobD.Delta <> ConstantTable2.ConstantKeyValue(5) Then
            Dim deltaT As Double = BobD.Delta * BobD.T
            Dim deltaTf As Double = BobD.Delta * BobD.Tf
            Dim deltaPowK As Double = Math.Pow(BobD.Delta, BobD.K)
            Dim deltaPowM As Double = Math.Pow(BobD.Delta, exponentM)
            Dim gammaK As Double = IncompleteGammaTerm(BobD.K, deltaTf)
            Dim gammaM As Double = IncompleteGammaTerm(exponentM, deltaTf)
            startTerm1 = gammaK * BobD.Psi * BobD.K / deltaPowK
            startTerm2 = gammaM * psiSquared * BobD.K / deltaPowM
            ' Accrual terms are added only when Ta exceeds ConstantKeyValue(5). Otherwise they
            ' keep their initial ConstantKeyValue(5), and only the Tf-based start terms count.
            If BobD.Ta > ConstantTable2.ConstantKeyValue(5) Then
                Dim factor1 As Double = BobD.T * BobD.Psi * BobD.K / (BobD.Ta * deltaPowK)
                Dim factor2 As Double = BobD.Psi * BobD.K / (BobD.Ta * Math.Pow(BobD.Delta, exponentR))
                ' deltaT is passed as the upper limit and deltaTf as the lower one, so each
                ' difference covers the span between the Tf and T ends.
                Dim gammaDiffK As Double = IncompleteGammaDifference(BobD.K, deltaT, deltaTf)
                Dim gammaDiffR As Double = IncompleteGammaDifference(exponentR, deltaT, deltaTf)
                accrualTerm1 = factor1 * gammaDiffK - factor2 * gammaDiffR
                Dim factor3 As Double = BobD.T * psiSquared * BobD.K / (BobD.Ta * deltaPowM)
                Dim factor4 As Double = psiSquared * BobD.K / (BobD.Ta * Math.Pow(BobD.Delta, exponentN))
                Dim gammaDiffM As Double = IncompleteGammaDifference(exponentM, deltaT, deltaTf)
                Dim gammaDiffN As Double = IncompleteGammaDifference(exponentN, deltaT, deltaTf)
                accrualTerm2 = factor3 * gammaDiffM - factor4 * gammaDiffN
            End If
        Else
            startTerm1 = BobD.Psi * Math.Pow(BobD.Tf, BobD.K)
            startTerm2 = psiSquared * Math.Pow(BobD.Tf, exponentM) / ConstantTable2.ConstantKeyValue(8)
            If BobD.Ta > ConstantTable2.ConstantKeyValue(5) Then
                Dim part1 As Double = BobD.T * BobD.Psi / BobD.Ta * (Math.Pow(BobD.T, BobD.K) - Math.Pow(BobD.Tf, BobD.K))
                Dim part2 As Double = BobD.Psi * BobD.K / (BobD.Ta * exponentR) * (Math.Pow(BobD.T, exponentR) - Math.Pow(BobD.Tf, exponentR))
                accrualTerm1 = part1 - part2
                Dim part3 As Double = BobD.T * psiSquared / (BobD.Ta * ConstantTable2.ConstantKeyValue(8)) * (Math.Pow(BobD.T, exponentM) - Math.Pow(BobD.Tf, exponentM))
                Dim part4 As Double = psiSquared * BobD.K / (BobD.Ta * exponentN) * (Math.Pow(BobD.T, exponentN) - Math.Pow(BobD.Tf, exponentN))
                accrualTerm2 = part3 - part4
            End If
        End If

        ' total1 and total2 feed both groups' variance terms; only the first group's are
        ' additionally scaled by Theta1 (scaled1) and Theta1 squared (scaled2).
        total1 = startTerm1 + accrualTerm1
        total2 = startTerm2 + accrualTerm2
        scaled1 = BobD.Theta1 * total1
        scaled2 = total2 * BobD.Theta1 * BobD.Theta1
        ' Shares come from the current sizes; for example N1 = 40 and N2 = 60 give share1 = 0.4. A
        ' zero N1 or N2 makes the matching variance term divide by zero.
        share1 = BobD.N1 / BobD.N
        share2 = ConstantTable2.ConstantKeyValue(0) - share1

        Dim var1 As Double = ConstantTable2.ConstantKeyValue(0) / (share1 * scaled1)
        Dim var2 As Double = ConstantTable2.ConstantKeyValue(0) / (share2 * total1)
        Dim var3 As Double = BobD.Phi1 * scaled2 / (share1 * scaled1 * scaled1)
        Dim var4 As Double = BobD.Phi2 * total2 / (share2 * total1 * total1)
        ' rb is the variance factor per subject: two inverse-information terms plus Phi1 and Phi2
        ' weighted terms, the latter scaled by ConstantKeyValue(8).
        rb = var1 + var2 + ConstantTable2.ConstantKeyValue(8) * (var3 + var4)

        ' For AltHypo 1 and 2 the critical value uses all of Alpha, and for 3 Alpha is divided by
        ' ConstantKeyValue(8). For any other AltHypo, Zab and powerValue keep the Double default
        ' of 0, so PowerTrial becomes 0.
        Select Case BobD.AltHypo
            Case 1
                Za = ConstantTable2.ConstantKeyValue(0) - BobD.Alpha
                Zab = ApproximationMath.StandardNormalQuantile(Za)
            Case 2
                Za = ConstantTable2.ConstantKeyValue(0) - BobD.Alpha
                Zab = ApproximationMath.StandardNormalQuantile(Za)
            Case 3
                Za = ConstantTable2.ConstantKeyValue(0) - BobD.Alpha / ConstantTable2.ConstantKeyValue(8)
                Zab = ApproximationMath.StandardNormalQuantile(Za)
        End Select

        Select Case BobD.AltHypo
            Case 1
                ' The test statistic grows with the square root of N. Theta0 and Theta1 must be
                ' positive for Math.Log, and rb must be positive for Math.Sqrt, or the result is
                ' NaN.
                Dim rx As Double = Math.Sqrt(BobD.N) * (Math.Log(BobD.Theta1) - Math.Log(BobD.Theta0)) / Math.Sqrt(rb) - Zab
                powerValue = ApproximationMath.StandardNormalCdf(rx)
            Case 2
                ' Case 2 is the mirror of case 1: the log difference is reversed, so power rises
                ' when Theta1 lies below Theta0.
                Dim rx As Double = Math.Sqrt(BobD.N) * (Math.Log(BobD.Theta0) - Math.Log(BobD.Theta1)) / Math.Sqrt(rb) - Zab
                powerValue = ApproximationMath.StandardNormalCdf(rx)
            Case 3
                Dim rx As Double = Math.Sqrt(BobD.N) * (Math.Log(BobD.Theta0) - Math.Log(BobD.Theta1)) / Math.Sqrt(rb)
                Dim rz As Double = rx - Zab
                Dim ry As Double = rx + Zab
                ' The two-sided power adds both tails: the CDF at rx minus Zab plus the complement
                ' of the CDF at rx plus Zab.
                powerValue = ApproximationMath.StandardNormalCdf(rz) + ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(ry)
        End Select

        BobD.PowerTrial = powerValue

    End Sub

    ''' <summary>
    ''' Finds the N1 (with N2 derived from N1 and RR according to UseR) whose power first reaches
    ''' BobD.Power, then stores that design and its power in BobD. On failure it writes
    ''' ConstantKeyValue(9) into the result fields.
    ''' </summary>
    Private Sub AndGillArgument(ByVal RR As Double, ByRef BobD As PowerTypes.AnderGillDType)

        Dim LowerPower As Double
        Dim w2d3 As Double
        Dim Leap2 As Double

        Dim w2d1 As Double = ConstantTable2.ConstantKeyValue(26)
        Dim w2d2 As Double = ConstantTable2.ConstantKeyValue(19)

        ' All trial evaluations run on this copy, so BobD is unchanged until a result is chosen.
        Dim BobD1 As PowerTypes.AnderGillDType = WindowHelpers.DeepCopy(BobD)

        Dim Step2 As Integer
        Dim Leap As Double
        Dim UpperPower As Double

        Step2 = ConstantTable2.ConstantHashValue(0)
        Leap = ConstantTable2.ConstantKeyValue(27)

        ' First phase: keep multiplying the candidate by ConstantKeyValue(20) until power reaches
        ' the target. w2d1 keeps the last candidate that fell short, and w2d2 the first that
        ' passed.
        For Ster As Integer = 1 To ConstantTable2.ConstantHashValue(541)

            BobD1.N1 = w2d2
            Select Case BobD1.UseR
                Case 0
                    BobD1.N2 = RR
                Case 1
                    BobD1.N2 = BobD1.N1 * RR
                Case 2
                    BobD1.N2 = BobD1.N1 * (ConstantTable2.ConstantKeyValue(10) - RR) / RR
            End Select
            ' UseR 0 takes RR as N2 itself; 1 makes N2 = N1 * RR (N1 = 20, RR = 1.5 gives 30); 2
            ' derives N2 from N1 using RR as a fraction of ConstantKeyValue(10). The result is
            ' then rounded up.
            BobD1.N2 = Math.Ceiling(BobD1.N2)

            ANDERGillCalculatePower(BobD1)

            ' Power identical to the previous trial means growing N1 no longer changes the result,
            ' so the search stops and reports failure.
            If Leap = BobD1.PowerTrial Then
                Step2 = ConstantTable2.ConstantHashValue(0)
                Exit For
            End If

            Leap = BobD1.PowerTrial
            If BobD1.PowerTrial >= BobD.Power Then
                ' N is too big
                w2d2 = BobD1.N1
                Step2 = 1
                Exit For
            End If
            ' PowerTrial too small
            w2d2 = w2d2 * ConstantTable2.ConstantKeyValue(20)
            w2d1 = BobD1.N1
            ' Stops with failure once the candidate exceeds GlobalState.MaxSampleSize; Step2 stays
            ' at its unset value.
            If w2d1 > GlobalState.MaxSampleSize Then
                Exit For
            End If

        Next

        If Step2 = 1 Then

            UpperPower = ConstantTable2.ConstantKeyValue(20)
            LowerPower = ConstantTable2.ConstantKeyValue(27)
            w2d3 = ConstantTable2.ConstantKeyValue(27)
            Leap2 = ConstantTable2.ConstantKeyValue(28)

            ' Second phase: each candidate is formed from the two bracket ends and rounded up. A
            ' passing candidate becomes the new upper end, and a failing one the new lower end.
            For Aye As Integer = 1 To ConstantTable2.ConstantHashValue(32)

                BobD1.N1 = (w2d1 + w2d2) / ConstantTable2.ConstantKeyValue(8)
                BobD1.N1 = Math.Ceiling(BobD1.N1)
                Select Case BobD1.UseR
                    Case 0
                        BobD1.N2 = RR
                    Case 1
                        BobD1.N2 = BobD1.N1 * RR
                    Case 2
                        BobD1.N2 = BobD1.N1 * (ConstantTable2.ConstantKeyValue(10) - RR) / RR
                End Select
                BobD1.N2 = Math.Ceiling(BobD1.N2)

                BobD1.N = BobD1.N1 + BobD1.N2
                ' A candidate equal to the previous one means the bracket cannot narrow further,
                ' and the loop ends before a redundant power evaluation.
                If (BobD1.N1 = w2d3 And BobD1.N2 = Leap2) Then Exit For

                ANDERGillCalculatePower(BobD1)

                If BobD1.PowerTrial >= BobD.Power Then
                    '  N is too big
                    w2d2 = BobD1.N1
                    UpperPower = BobD1.PowerTrial
                Else
                    '  PowerTrial too small
                    w2d1 = BobD1.N1
                    LowerPower = BobD1.PowerTrial
                End If
                ' The loop also ends once the powers at the two bracket ends differ by less than
                ' ConstantKeyValue(29).
                If (UpperPower - LowerPower < ConstantTable2.ConstantKeyValue(29)) Then
                    Exit For
                End If

                w2d3 = BobD1.N1
                Leap2 = BobD1.N2

            Next

            ' w2d2 always holds a size that met the target power, so the result rounds toward
            ' adequate power rather than the closest power.
            BobD.N1 = w2d2

            Select Case BobD.UseR
                Case 0
                    BobD.N2 = RR
                Case 1
                    BobD.N2 = BobD.N1 * RR
                Case 2
                    BobD.N2 = BobD.N1 * (ConstantTable2.ConstantKeyValue(10) - RR) / RR
            End Select
            BobD.N2 = Math.Ceiling(BobD.N2)
            ANDERGillCalculatePower(BobD)
        Else
            ' On failure the sizes, Alpha, PowerTrial and BetaTrial get the ConstantKeyValue(9)
            ' value; under UseR 0 N2 is left untouched.
            BobD.N1 = ConstantTable2.ConstantKeyValue(9)
            BobD.N = ConstantTable2.ConstantKeyValue(9)
            BobD.Alpha = ConstantTable2.ConstantKeyValue(9)
            BobD.PowerTrial = ConstantTable2.ConstantKeyValue(9)
            BobD.BetaTrial = ConstantTable2.ConstantKeyValue(9)
            Select Case BobD.UseR
                Case 1
                    BobD.N2 = ConstantTable2.ConstantKeyValue(9)
                Case 2
                    BobD.N2 = ConstantTable2.ConstantKeyValue(9)
            End Select
        End If

        If BobD.Power = ConstantTable2.ConstantKeyValue(9) Then
            BobD.BetaTrial = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        End If

        ' BetaTrial is the complement of the final PowerTrial, unless Power itself holds the
        ' ConstantKeyValue(9) value.
        BobD.BetaTrial = ConstantTable2.ConstantKeyValue(0) - BobD.PowerTrial

    End Sub

    ''' <summary>
    ''' Same two-phase search as AndGillArgument, but with N1 held at its value in BobD and N2 as
    ''' the searched size. It sets UseR on the caller's record, though the search itself never
    ''' branches on it.
    ''' </summary>
    Private Sub ANDERGillCalculateSample(ByRef BobD As PowerTypes.AnderGillDType)

        Dim w2d2 As Double
        Dim LowerPower As Double
        Dim w2d3, w2d4 As Double

        Dim w2d1 As Double = ConstantTable2.ConstantKeyValue(26)

        w2d2 = ConstantTable2.ConstantKeyValue(19)
        BobD.UseR = ConstantTable2.ConstantHashValue(0)

        Dim BobD1 As PowerTypes.AnderGillDType = WindowHelpers.DeepCopy(BobD)

        Dim Stop2 As Integer = ConstantTable2.ConstantHashValue(0)
        Dim Leap As Double = ConstantTable2.ConstantKeyValue(27)

        For Runt As Integer = 1 To ConstantTable2.ConstantHashValue(541)

            ' Only N2 changes; ANDERGillCalculatePower recomputes N from the fixed N1 and this N2.
            BobD1.N2 = w2d2
            ANDERGillCalculatePower(BobD1)

            If Leap = BobD1.PowerTrial Then
                Stop2 = ConstantTable2.ConstantHashValue(0)
                Exit For
            End If

            Leap = BobD1.PowerTrial
            If BobD1.PowerTrial >= BobD.Power Then
                ' N is too big
                w2d2 = BobD1.N2
                Stop2 = 1
                Exit For
            End If
            ' PowerTrial too small
            w2d2 = w2d2 * ConstantTable2.ConstantKeyValue(20)
            w2d1 = BobD1.N2
            If w2d1 > GlobalState.MaxSampleSize Then
                Exit For
            End If

        Next

        If Stop2 = 1 Then

            Dim UpperPower As Double = ConstantTable2.ConstantKeyValue(20)
            LowerPower = ConstantTable2.ConstantKeyValue(27)
            w2d3 = ConstantTable2.ConstantKeyValue(27)
            w2d4 = ConstantTable2.ConstantKeyValue(28)

            For Stp As Integer = 1 To ConstantTable2.ConstantHashValue(32)

                BobD1.N2 = (w2d1 + w2d2) / ConstantTable2.ConstantKeyValue(8)
                BobD1.N2 = Math.Ceiling(BobD1.N2)
                ' N1 never changes in this search, so the repeat check effectively compares N2
                ' with the previous candidate.
                If (BobD1.N1 = w2d3 And BobD1.N2 = w2d4) Then Exit For

                ANDERGillCalculatePower(BobD1)

                If BobD1.PowerTrial >= BobD.Power Then
                    '  N is too big
                    w2d2 = BobD1.N2
                    UpperPower = BobD1.PowerTrial
                Else
                    '  PowerTrial too small
                    w2d1 = BobD1.N2
                    LowerPower = BobD1.PowerTrial
                End If
                If (UpperPower - LowerPower < ConstantTable2.ConstantKeyValue(29)) Then
                    Exit For
                End If

                w2d3 = BobD1.N1
                w2d4 = BobD1.N2

            Next

            ' The smallest N2 that met the target is stored, and power is recomputed on BobD
            ' itself so its PowerTrial matches that size.
            BobD.N2 = w2d2
            ANDERGillCalculatePower(BobD)
        Else
            ' Failure writes ConstantKeyValue(9) into N2, N, Alpha, PowerTrial and BetaTrial,
            ' leaving N1 as supplied.
            BobD.N2 = ConstantTable2.ConstantKeyValue(9)
            BobD.N = ConstantTable2.ConstantKeyValue(9)
            BobD.Alpha = ConstantTable2.ConstantKeyValue(9)
            BobD.PowerTrial = ConstantTable2.ConstantKeyValue(9)
            BobD.BetaTrial = ConstantTable2.ConstantKeyValue(9)
        End If

        If BobD.Power = ConstantTable2.ConstantKeyValue(9) Then
            BobD.BetaTrial = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        End If

        BobD.BetaTrial = ConstantTable2.ConstantKeyValue(0) - BobD.PowerTrial

    End Sub

    ''' <summary>
    ''' Gamma(Shape) times the value from RegularizedLowerGamma. Exp of LogGamma overflows to
    ''' Infinity for shapes above about 171.
    ''' </summary>
    Private Function IncompleteGammaTerm(ByVal Shape As Double, ByVal X As Double) As Double
        Dim result As Double
        ' X equal to ConstantKeyValue(5) returns ConstantKeyValue(5) directly, without evaluating
        ' LogGamma or the regularized function.
        If X = ConstantTable2.ConstantKeyValue(5) Then
            result = ConstantTable2.ConstantKeyValue(5)
        Else
            Dim gammaValue As Double = Math.Exp(NumericHelpers.LogGamma(Shape))
            Dim boundValue As Double = ApproximationMath.RegularizedLowerGamma(X, Shape)
            ' Multiplying the regularized lower incomplete gamma by Gamma(Shape) gives the
            ' unregularized lower incomplete gamma.
            result = gammaValue * boundValue
        End If
        Return result
    End Function

    ''' <summary>
    ''' Lower incomplete gamma at Upper minus that at Lower, which is the integral between the two
    ''' limits. Each call evaluates the overflow-prone Gamma(Shape) factor twice.
    ''' </summary>
    Private Function IncompleteGammaDifference(ByVal Shape As Double, ByVal Upper As Double, ByVal Lower As Double) As Double
        Dim upperValue As Double = IncompleteGammaTerm(Shape, Upper)
        Dim lowerValue As Double = IncompleteGammaTerm(Shape, Lower)
        Return upperValue - lowerValue
    End Function

#End Region

End Module
