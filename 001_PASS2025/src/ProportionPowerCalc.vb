''' <summary>
''' Power and sample-size calculations for two paired proportions, driven by the discordant cell
''' probabilities P10 and P01. ConvertParameters turns the alternative H1 into the proportion Pt and
''' an odds ratio, according to ParmType. ComputePowerDetail then either builds the full 2x2 table
''' from Pt, Ps and a correlation through ShapeCalculator2, or takes P10 and P01 from H1 and
''' PDiscord, and passes them to ComputePowerValue. ComputePowerValue uses an exact enumeration when
''' N is below detail.ApproxN and a normal approximation otherwise. SearchSampleSize sets detail.N
''' to trial values and reruns ComputePowerDetail, logging each trial, and a table marker value
''' stands for results that could not be computed.
''' </summary>
Module ProportionPowerCalc

    ''' <summary>
    ''' Sets Pt from H1 according to parmType: H1 itself, H1 added to Ps, H1 times Ps, or H1 as an
    ''' odds ratio applied to Ps. It also fills diff, ratio or oddsRatio for that case, and sets
    ''' eCode when the difference or ratio form puts Pt outside the table bounds.
    ''' </summary>
    Private Sub ConvertParameters(ByRef parmType As Integer, ByRef h1 As Double, ByRef h1Out As Double, ByRef pt As Double, ByRef ps As Double, ByRef diff As Double, ByRef ratio As Double, ByRef oddsRatio As Double, ByRef eCode As Integer)

        Dim ptOdds, psOdds, psOddsDiff As Double
        Dim ptOddsDiff, ptOddsRatio, psOddsRatio As Double

        eCode = ConstantTable2.ConstantHashValue(0)

        ' An H1 equal to the marker means there is no alternative, so Pt is marked and the other
        ' outputs are left unchanged.
        If h1 = ConstantTable2.ConstantKeyValue(9) Then
            pt = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        End If

        Select Case parmType

            Case 0
                pt = h1
                diff = pt - ps
                h1Out = h1
                ptOdds = pt / (ConstantTable2.ConstantKeyValue(0) - pt)
                psOdds = ps / (ConstantTable2.ConstantKeyValue(0) - ps)
                oddsRatio = ptOdds / psOdds

            Case 1
                h1Out = h1
                diff = h1
                ' For example, a difference of 0.1 with Ps 0.4 gives Pt 0.5.
                pt = diff + ps
                ' Pt is checked against a lower and an upper table bound, with a distinct eCode
                ' for each side. A failing Pt is replaced by the marker, and the marker check
                ' below then returns before the odds are formed.
                If pt <= ConstantTable2.ConstantKeyValue(5) Then
                    pt = ConstantTable2.ConstantKeyValue(9)
                    eCode = ConstantTable2.ConstantHashValue(1)
                End If
                If pt >= ConstantTable2.ConstantKeyValue(0) Then
                    pt = ConstantTable2.ConstantKeyValue(9)
                    eCode = ConstantTable2.ConstantHashValue(2)
                End If
                If pt = ConstantTable2.ConstantKeyValue(9) Then
                    oddsRatio = ConstantTable2.ConstantKeyValue(9)
                    Exit Sub
                End If
                ptOddsDiff = pt / (ConstantTable2.ConstantKeyValue(0) - pt)
                psOddsDiff = ps / (ConstantTable2.ConstantKeyValue(0) - ps)
                oddsRatio = ptOddsDiff / psOddsDiff

            Case 2
                h1Out = h1
                ratio = h1
                ' For example, a ratio of 1.5 with Ps 0.4 gives Pt 0.6, and the same bound checks
                ' as the difference case follow.
                pt = ratio * ps
                If pt <= ConstantTable2.ConstantKeyValue(5) Then
                    pt = ConstantTable2.ConstantKeyValue(9)
                    eCode = ConstantTable2.ConstantHashValue(1)
                End If
                If pt >= ConstantTable2.ConstantKeyValue(0) Then
                    pt = ConstantTable2.ConstantKeyValue(9)
                    eCode = ConstantTable2.ConstantHashValue(2)
                End If
                If pt = ConstantTable2.ConstantKeyValue(9) Then
                    oddsRatio = ConstantTable2.ConstantKeyValue(9)
                    Exit Sub
                End If
                ptOddsRatio = pt / (ConstantTable2.ConstantKeyValue(0) - pt)
                psOddsRatio = ps / (ConstantTable2.ConstantKeyValue(0) - ps)
                oddsRatio = ptOddsRatio / psOddsRatio

            Case 3
                h1Out = h1
                oddsRatio = h1
                ' Ps's odds are multiplied by the odds ratio and converted back to a proportion.
                ' Unlike the difference and ratio cases, this branch makes no bound check and
                ' leaves eCode as reset.
                pt = oddsRatio * ps / (ConstantTable2.ConstantKeyValue(0) - ps)
                pt = pt / (ConstantTable2.ConstantKeyValue(0) + pt)

        End Select

    End Sub

    ''' <summary>
    ''' Does the reverse of ConvertParameters: it expresses value against reference as the value
    ''' itself, their difference, their ratio, or the product form value·(constant − value) over the
    ''' same form for reference. For example, case 1 with value 0.5 and reference 0.4 gives about
    ''' 0.1. A marked value, or a divisor that fails the lower-bound test, yields the marker.
    ''' </summary>
    Private Sub ComputeEffect(ByRef parmType As Integer, ByRef value As Double, ByRef reference As Double, ByRef result As Double)

        Dim denominator As Double
        Dim numerator As Double

        If value = ConstantTable2.ConstantKeyValue(9) Then
            result = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        End If

        Select Case parmType

            Case 0
                result = value
            Case 1
                result = value - reference
            Case 2
                ' Division happens only when reference passes the lower-bound test; otherwise the
                ' marker is returned instead of a quotient.
                If reference > ConstantTable2.ConstantKeyValue(5) Then
                    result = value / reference
                Else
                    result = ConstantTable2.ConstantKeyValue(9)
                End If
            Case 3
                ' VB's And evaluates both sides. The denominator is tested on its own as well,
                ' because reference passing the first test does not by itself guarantee the
                ' product passes.
                If value > ConstantTable2.ConstantKeyValue(5) And reference > ConstantTable2.ConstantKeyValue(5) Then
                    numerator = value * (ConstantTable2.ConstantKeyValue(0) - value)
                    denominator = reference * (ConstantTable2.ConstantKeyValue(0) - reference)
                    If denominator > ConstantTable2.ConstantKeyValue(5) Then
                        result = numerator / denominator
                    Else
                        result = ConstantTable2.ConstantKeyValue(9)
                    End If
                Else
                    result = ConstantTable2.ConstantKeyValue(9)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Fills PowerTrial and BetaTrial for the current detail.N. When ProbInType equals the first
    ''' hash value, the full table is built from H1, Ps and the correlation. When ProbInType is
    ''' zero, P10 and P01 come directly from H1 and PDiscord. Any other value leaves everything but
    ''' the reset ECode untouched.
    ''' </summary>
    Private Sub ComputePowerDetail(ByRef detail As SampleSizeCalc.CorrPropDetailType)

        Dim probType As Integer
        Dim parmKind As Integer
        Dim failKind As Integer

        detail.ECode = ConstantTable2.ConstantHashValue(0)
        probType = detail.ProbInType

        If probType <> 0 Then

            If probType = ConstantTable2.ConstantHashValue(1) Then

                ConvertParameters(detail.ParmType, detail.H1, detail.H1Out, detail.Pt, detail.Ps, detail.Diff, detail.Ratio, detail.OddsRatio, detail.ECode)

                If detail.ECode = 0 Then

                    ' This is reached only when conversion succeeded. ComputeJointProbability
                    ' fills P11 and Rho and can set ECode itself.
                    ShapeCalculator2.ComputeJointProbability(detail.RhoType, detail.RhoIn, detail.Pt, detail.Ps, detail.P11, detail.Rho, detail.ECode)

                    If detail.ECode = 0 Then
                        ' The cells follow from the margins: P10 = Pt − P11, P01 = Ps − P11, and
                        ' P00 takes the remainder, so the table matches Pt and Ps by construction.
                        ' Only P10 and P01 feed the power.
                        detail.Diff = detail.Pt - detail.Ps
                        detail.P10 = detail.Pt - detail.P11
                        detail.P01 = detail.Ps - detail.P11
                        detail.P00 = ConstantTable2.ConstantKeyValue(0) - detail.P11 - detail.P10 - detail.P01
                        detail.PDiscord = detail.P10 + detail.P01
                        detail.PowerTrial = ComputePowerValue(detail.ApproxN, detail.N, detail.P10, detail.P01, detail.Alpha, detail.AltHypo)
                        detail.BetaTrial = ConstantTable2.ConstantKeyValue(0) - detail.PowerTrial
                        Exit Sub
                    End If

                    ' The correlation step failed, so power, beta and PDiscord are marked while
                    ' the values from ConvertParameters are kept.
                    detail.PowerTrial = ConstantTable2.ConstantKeyValue(9)
                    detail.BetaTrial = ConstantTable2.ConstantKeyValue(9)
                    detail.PDiscord = ConstantTable2.ConstantKeyValue(9)
                Else
                    detail.PowerTrial = ConstantTable2.ConstantKeyValue(9)
                    detail.BetaTrial = ConstantTable2.ConstantKeyValue(9)
                    detail.PDiscord = ConstantTable2.ConstantKeyValue(9)
                End If
            End If

        Else

            parmKind = detail.ParmType

            If parmKind = ConstantTable2.ConstantHashValue(1) Then
                detail.Diff = detail.H1
                ' In difference mode, P01 is the table-scaled gap between Diff and PDiscord and
                ' P10 is the rest of PDiscord, so the two cells always sum to PDiscord.
                detail.P01 = (detail.Diff - detail.PDiscord) / ConstantTable2.ConstantKeyValue(48)
                detail.P10 = detail.PDiscord - detail.P01
                detail.OddsRatio = detail.P10 / detail.P01
            ElseIf parmKind = ConstantTable2.ConstantHashValue(12) Then
                detail.OddsRatio = detail.H1
                ' In odds-ratio mode, P10 takes what P01 leaves of PDiscord, and Diff is then read
                ' back as P10 − P01.
                detail.P01 = detail.PDiscord / (ConstantTable2.ConstantKeyValue(0) + detail.OddsRatio)
                detail.P10 = detail.PDiscord - detail.P01
                detail.Diff = detail.P10 - detail.P01
            End If

            ' Each discordant cell must lie strictly between the lower and upper table bounds. A
            ' failure sets ECode, which blocks the power call below.
            If detail.P01 >= ConstantTable2.ConstantKeyValue(0) Or detail.P01 <= ConstantTable2.ConstantKeyValue(5) Then
                detail.ECode = ConstantTable2.ConstantHashValue(1)
            End If

            If detail.P10 >= ConstantTable2.ConstantKeyValue(0) Or detail.P10 <= ConstantTable2.ConstantKeyValue(5) Then
                detail.ECode = ConstantTable2.ConstantHashValue(1)
            End If

            If detail.ECode = 0 Then
                detail.PowerTrial = ComputePowerValue(detail.ApproxN, detail.N, detail.P10, detail.P01, detail.Alpha, detail.AltHypo)
                detail.BetaTrial = ConstantTable2.ConstantKeyValue(0) - detail.PowerTrial
            Else
                ' On failure, only the quantity derived in this call is marked (OddsRatio in
                ' difference mode, Diff in odds-ratio mode), so the given H1 stays visible.
                failKind = detail.ParmType
                If failKind = ConstantTable2.ConstantHashValue(1) Then
                    detail.OddsRatio = ConstantTable2.ConstantKeyValue(9)
                ElseIf failKind = ConstantTable2.ConstantHashValue(12) Then
                    detail.Diff = ConstantTable2.ConstantKeyValue(9)
                End If
                detail.PowerTrial = ConstantTable2.ConstantKeyValue(9)
                detail.BetaTrial = ConstantTable2.ConstantKeyValue(9)
            End If

        End If

    End Sub

    Private Sub SearchSampleSize(ByRef detail As SampleSizeCalc.CorrPropDetailType, ByRef panel As PASS_2025.PanelFrm)

        ' bin carries the search state across iterations and is passed whole to
        ' LogWriter.WriteBinLog after each successful trial.
        Dim bin As StatModels.BinInfo
        Dim width As Double

        FormNavigator.ClampToRange(bin.Limit)

        Dim trialN As Double
        Dim logCode As Integer

        bin.BinCount = ConstantTable2.ConstantHashValue(2)
        bin.Lower = ConstantTable2.ConstantKeyValue(0)
        ' The search range runs from a table lower bound up to GlobalState.MaximumN.
        bin.Upper = GlobalState.MaximumN

        bin.Iteration = ConstantTable2.ConstantHashValue(0)
        Do
            bin.Iteration += ConstantTable2.ConstantHashValue(1)
            width = bin.Upper - bin.Lower

            ' A collapsed or inverted range is pinned by setting Lower equal to Upper, which is
            ' the loop's exit condition.
            If width <= ConstantTable2.ConstantKeyValue(0) Then
                bin.Lower = bin.Upper
                width = ConstantTable2.ConstantKeyValue(5)
            End If

            ' The trial N sits at a width-dependent fraction of the range, with three width
            ' thresholds and three fractions. The narrowest ranges use (Lower + Upper) over a
            ' table divisor, and Fix truncates every choice to a whole N.
            If width > ConstantTable2.ConstantKeyValue(42) Then
                trialN = Fix(bin.Lower + width * ConstantTable2.ConstantKeyValue(43))
            ElseIf width > ConstantTable2.ConstantKeyValue(44) Then
                trialN = Fix(bin.Lower + width * ConstantTable2.ConstantKeyValue(45))
            ElseIf width > ConstantTable2.ConstantKeyValue(46) Then
                trialN = Fix(bin.Lower + width * ConstantTable2.ConstantKeyValue(47))
            Else
                trialN = Fix((bin.Lower + bin.Upper) / ConstantTable2.ConstantKeyValue(8))
            End If

            detail.N = trialN

            ' detail.N is the only field changed between trials, so each pass reruns the full
            ' power calculation for that N.
            ComputePowerDetail(detail)

            ' bin.Power takes detail.Power, and bin.Weight below records the PowerTrial achieved
            ' at trialN.
            bin.Power = detail.Power

            If detail.ECode = 0 Then
                bin.Weight = detail.PowerTrial
                bin.TrialN = trialN
                logCode = ConstantTable2.ConstantHashValue(0)

                LogWriter.WriteBinLog(logCode, bin, panel)
            Else
                ' A failed calculation marks N, the weight and the trial N, and sets StopFlag,
                ' which ends the loop after this pass.
                detail.N = ConstantTable2.ConstantKeyValue(9)
                bin.Weight = ConstantTable2.ConstantKeyValue(9)
                bin.TrialN = ConstantTable2.ConstantKeyValue(9)
                bin.StopFlag = ConstantTable2.ConstantHashValue(1)
            End If

        Loop Until bin.Lower = bin.Upper Or bin.StopFlag <> 0

        ' A marked final weight means the last trial failed, so no sample size is reported.
        If bin.Weight = ConstantTable2.ConstantKeyValue(9) Then
            detail.N = ConstantTable2.ConstantKeyValue(9)
        End If

    End Sub

    ''' <summary>
    ''' Returns power for sampleN pairs with discordant probabilities p10 and p01. Out-of-range
    ''' inputs or too few pairs return the initial marker, and equal p10 and p01 return adjAlpha.
    ''' Otherwise it uses exact enumeration below approxLimit and the normal approximation from
    ''' there up, and both paths require p10 + p01 within the upper bound.
    ''' </summary>
    Private Function ComputePowerValue(ByRef approxLimit As Double, ByRef sampleN As Double, ByRef p10 As Double, ByRef p01 As Double, ByRef alpha As Double, ByRef altHypo As Integer) As Double

        Dim zValue, denom, numer As Double
        Dim count As Integer
        Dim logLow, digits, logRest, logHigh, total, logTermAlt, logTermNull, logCoef As Double
        Dim power As Double = ConstantTable2.ConstantKeyValue(9)
        Dim pSum, ratio, zCrit As Double
        Dim index As Integer
        Dim pHigh, pLow, adjAlpha, logBase As Double
        Dim minCount As Integer
        Dim cumNull, logStep, cumAlt, indexD, countD As Double
        Dim cumProb As Double
        Dim nTotal As Integer

        ' CInt rounds to the nearest integer, with ties going to even, for the loop bounds, while
        ' sampleN itself stays unrounded in logCoef and the approximation.
        nTotal = CInt(sampleN)

        ' When altHypo equals the second hash value, alpha is divided by a table constant so that
        ' one tail of a split alpha is tested.
        If altHypo = ConstantTable2.ConstantHashValue(2) Then
            adjAlpha = alpha / ConstantTable2.ConstantKeyValue(8)
        Else
            adjAlpha = alpha
        End If

        If Not (adjAlpha <= ConstantTable2.ConstantKeyValue(5)) AndAlso Not (adjAlpha >= ConstantTable2.ConstantKeyValue(0)) AndAlso nTotal >= ConstantTable2.ConstantHashValue(1) AndAlso Not (p10 <= ConstantTable2.ConstantKeyValue(5)) AndAlso Not (p10 >= ConstantTable2.ConstantKeyValue(0)) AndAlso Not (p01 <= ConstantTable2.ConstantKeyValue(5)) AndAlso Not (p01 >= ConstantTable2.ConstantKeyValue(0)) Then

            ' Equal cells make the alternative coincide with the null, so the rejection
            ' probability is the size itself.
            If p01 = p10 Then
                power = adjAlpha
            Else

                ' The two cells are put in order, e.g. p10 0.1 and p01 0.25 give pLow 0.1 and
                ' pHigh 0.25.
                If p10 < p01 Then
                    pLow = p10
                    pHigh = p01
                Else
                    pHigh = p10
                    pLow = p01
                End If

                If Not (p10 + p01 > ConstantTable2.ConstantKeyValue(0)) Then

                    If sampleN < approxLimit Then

                        If Math.Abs(p10 - p01) > ConstantTable2.ConstantKeyValue(0) Then
                            Return power
                        End If

                        ' minCount comes from the logarithm of adjAlpha in a table base and is
                        ' raised by a table step when the next power does not exceed adjAlpha. The
                        ' outer loop stops at minCount rather than at zero.
                        logBase = Math.Log(ConstantTable2.ConstantKeyValue(11))
                        digits = Int(Math.Log(adjAlpha) / logBase)
                        If Math.Pow(ConstantTable2.ConstantKeyValue(11), digits + ConstantTable2.ConstantKeyValue(0)) <= adjAlpha Then
                            digits += ConstantTable2.ConstantKeyValue(0)
                        End If
                        minCount = CInt(digits)

                        logRest = Math.Log(ConstantTable2.ConstantKeyValue(0) - pLow - pHigh)
                        logLow = Math.Log(pLow)
                        logHigh = Math.Log(pHigh)
                        total = ConstantTable2.ConstantKeyValue(5)

                        ' The outer loop walks the discordant count down from nTotal. logCoef is
                        ' updated from the previous count using logRest instead of recomputing a
                        ' coefficient each time.
                        For count = nTotal To minCount Step -1
                            countD = count

                            If count = nTotal Then
                                logCoef = ConstantTable2.ConstantKeyValue(5)
                            Else
                                logCoef = logCoef + Math.Log(countD + ConstantTable2.ConstantKeyValue(0)) - Math.Log(sampleN - countD) + logRest
                            End If

                            cumNull = ConstantTable2.ConstantKeyValue(5)
                            cumAlt = ConstantTable2.ConstantKeyValue(5)

                            ' Whenever count is divisible by a table constant, a window call is
                            ' made during the long enumeration.
                            If count Mod ConstantTable2.ConstantHashValue(735) = 0 Then
                                WindowHelpers.HighlightSelectionRed()
                            End If

                            ' For each count, the inner loop sums the null tail cumNull and the
                            ' matching alternative tail cumAlt in log space. Each term is stepped
                            ' from the previous one by the log ratio of successive binomial
                            ' coefficients.
                            For index = ConstantTable2.ConstantHashValue(0) To count Step ConstantTable2.ConstantHashValue(1)
                                indexD = index

                                If index = 0 Then
                                    logTermNull = countD * logBase
                                    logTermAlt = countD * logHigh
                                Else
                                    logStep = Math.Log(countD - indexD + ConstantTable2.ConstantKeyValue(0)) - Math.Log(indexD)
                                    logTermNull += logStep
                                    logTermAlt = logTermAlt + logStep + logLow - logHigh
                                End If

                                cumNull += Math.Exp(logTermNull)

                                ' The loop exits as soon as the null tail exceeds adjAlpha, so
                                ' cumAlt holds only terms inside the rejection region.
                                If Not (cumNull <= adjAlpha) Then
                                    Exit For
                                End If

                                cumAlt += Math.Exp(logTermAlt)
                            Next

                            ' This count's alternative tail is weighted by exp(logCoef) and added
                            ' to total, which becomes the power. A zero cumAlt is skipped because
                            ' its log is undefined.
                            If cumAlt > ConstantTable2.ConstantKeyValue(5) Then
                                total += Math.Exp(Math.Log(cumAlt) + logCoef)
                            End If
                        Next

                        power = total
                        Return power
                    End If

                    ' In the normal approximation, zCrit is the one-tail critical value at
                    ' adjAlpha, ratio is the larger cell over the smaller, and pSum is the
                    ' discordant probability.
                    cumProb = ConstantTable2.ConstantKeyValue(0) - adjAlpha
                    zCrit = ApproximationMath.StandardNormalQuantile(cumProb)
                    If p10 > p01 Then ratio = p10 / p01 Else ratio = p01 / p10
                    pSum = p10 + p01

                    numer = (ratio - ConstantTable2.ConstantKeyValue(0)) * System.Math.Sqrt(sampleN * pSum) - zCrit * (ratio + ConstantTable2.ConstantKeyValue(0))
                    denom = System.Math.Sqrt((ratio + ConstantTable2.ConstantKeyValue(0)) * (ratio + ConstantTable2.ConstantKeyValue(0)) - pSum * (ratio - ConstantTable2.ConstantKeyValue(0)) * (ratio - ConstantTable2.ConstantKeyValue(0)))
                    ' A zero denominator gives a table value for zValue instead of a division.
                    If denom = ConstantTable2.ConstantKeyValue(5) Then
                        zValue = ConstantTable2.ConstantKeyValue(5)
                    Else
                        zValue = numer / denom
                    End If
                    power = ApproximationMath.StandardNormalCdf(zValue)
                End If
            End If
        End If

        Return power

    End Function

    ''' <summary>
    ''' Appends footer lines to heading naming the power method. A single line is written when
    ''' approximate power was requested. Otherwise one of two lines is written, one of which embeds
    ''' detail.ApproxN, followed by a blank line and a further note.
    ''' </summary>
    Private Sub AddApproximationFooter(ByRef detail As SampleSizeCalc.CorrPropDetailType, ByRef heading As PassStructures.HeType)

        If detail.CalcApproxPower = ConstantTable2.ConstantHashValue(1) Then
            ArgumentPacker.AddFooter1Indexed(StringTable.GetText(1123306), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(0))
            Exit Sub
        End If

        If detail.ApproxUsedForExact = ConstantTable2.ConstantHashValue(1) Then
            ArgumentPacker.AddFooter1Indexed(StringTable.GetText(1127884) & detail.ApproxN & StringTable.GetText(1128036), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(0))
        Else
            ArgumentPacker.AddFooter1Indexed(StringTable.GetText(1127203), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(0))
        End If

        ArgumentPacker.AddFooter1Indexed("", ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(0))
        ArgumentPacker.AddFooter1Indexed(StringTable.GetText(1127232), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(0))

    End Sub

    Private Enum ParameterIndex
        Unspecified = 0
        Power = 1
        Alpha = 2
        N = 3
        H1 = 4
        PowerTrial = 5
        Difference = 6
        OddsRatioValue = 9
    End Enum

    Private Enum ResultField
        Pt = 1
        N = 2
        Ps = 3
        Diff = 4
        Ratio = 5
        Rho = 6
        Pone = 7
        H1 = 8
        Pdiscord = 9
        Beta = 10
        Ecode = 11
        P00 = 12
        P11 = 13
        Approx = 14
    End Enum

End Module
