' Computes statistical power for comparing two correlated proportions, and searches for a sample
' size. ComputePower drives one evaluation in four steps. SetProportions turns the entered effect
' H1 into the target proportion Pt. ShapeCalculator2.ComputeJointProbability supplies the joint
' probability P11 and Rho, and ComputeSigma derives the log-ratio B2 and its scale Sigma. A normal
' approximation then turns these into PowerTrial, and SearchSampleSize sets Detail.N and calls
' ComputePower repeatedly. The routines share ByRef arguments and one CorrPropDetailType record,
' use ECode to stop later steps, and use ConstantKeyValue(9) as a marker for results that could
' not be formed.
Imports System.Math


Module Calculations

    Private Enum SearchParameter
        Unset = 0
        Power = 1
        Alpha = 2
        N = 3
        H1 = 4
        H1Out = 5
        Pt = 6
        Ps = 7
        Rho = 8
    End Enum


    Private Enum DetailField
        Sigma = 1
        N = 2
        Rho = 3
        Pt = 4
        Ps = 5
        PMT = 6
        Diff = 7
        Ratio = 8
        OddsRatio = 9
        H1 = 10
        ECode = 11
    End Enum

    ''' <summary>
    ''' Derives Pt from the effect H1 according to ParmType: 0 takes H1 as Pt, 1 adds it to Ps as a
    ''' difference, 2 multiplies Ps by it as a ratio, 3 applies it as an odds ratio. It then fills
    ''' the matching derived outputs, and H1Out echoes H1 in every branch. ECode starts at
    ''' ConstantHashValue(0) and is changed only when cases 1 or 2 push Pt out of range.
    ''' </summary>
    Private Sub SetProportions(ByRef ParmType As Integer,
                               ByRef H1 As Double,
                               ByRef H1Out As Double,
                               ByRef Pt As Double,
                               ByRef Ps As Double,
                               ByRef Diff As Double,
                               ByRef Ratio As Double,
                               ByRef OddsRatio As Double,
                               ByRef ECode As Integer)
        Dim rt, rs As Double

        ECode = ConstantTable2.ConstantHashValue(0)
        ' A marker H1 passes to Pt and returns before any arithmetic, leaving Diff, Ratio,
        ' OddsRatio and H1Out untouched.
        If H1 = ConstantTable2.ConstantKeyValue(9) Then
            Pt = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        End If

        Select Case ParmType
            Case 0
                Pt = H1
                ' Case 0 sets Diff but not Ratio, so Ratio keeps whatever value it held before.
                Diff = Pt - Ps
                H1Out = H1
                ' rt and rs are Pt and Ps each divided by ConstantKeyValue(0) minus itself, and
                ' OddsRatio is their quotient.
                rt = Pt / (ConstantTable2.ConstantKeyValue(0) - Pt)
                rs = Ps / (ConstantTable2.ConstantKeyValue(0) - Ps)
                OddsRatio = rt / rs

            Case 1
                H1Out = H1
                Diff = H1
                ' Example: Ps = 0.30 and a difference H1 = 0.10 give Pt = 0.40. The checks below
                ' reject Pt at or below ConstantKeyValue(5) with ConstantHashValue(1), and at or
                ' above ConstantKeyValue(0) with ConstantHashValue(2).
                Pt = Diff + Ps
                If Pt <= ConstantTable2.ConstantKeyValue(5) Then
                    Pt = ConstantTable2.ConstantKeyValue(9)
                    ECode = ConstantTable2.ConstantHashValue(1)
                End If
                If Pt >= ConstantTable2.ConstantKeyValue(0) Then
                    Pt = ConstantTable2.ConstantKeyValue(9)
                    ECode = ConstantTable2.ConstantHashValue(2)
                End If
                ' A failed bound leaves Pt as the marker, so OddsRatio is marked too and the
                ' routine returns without dividing.
                If Pt = ConstantTable2.ConstantKeyValue(9) Then
                    OddsRatio = ConstantTable2.ConstantKeyValue(9)
                    Exit Sub
                End If
                rt = Pt / (ConstantTable2.ConstantKeyValue(0) - Pt)
                rs = Ps / (ConstantTable2.ConstantKeyValue(0) - Ps)
                OddsRatio = rt / rs

            Case 2
                H1Out = H1
                Ratio = H1
                ' Example: Ps = 0.20 and a ratio H1 = 1.5 give Pt = 0.30, which then faces the
                ' same bounds as case 1.
                Pt = Ratio * Ps
                If Pt <= ConstantTable2.ConstantKeyValue(5) Then
                    Pt = ConstantTable2.ConstantKeyValue(9)
                    ECode = ConstantTable2.ConstantHashValue(1)
                End If
                If Pt >= ConstantTable2.ConstantKeyValue(0) Then
                    Pt = ConstantTable2.ConstantKeyValue(9)
                    ECode = ConstantTable2.ConstantHashValue(2)
                End If
                If Pt = ConstantTable2.ConstantKeyValue(9) Then
                    OddsRatio = ConstantTable2.ConstantKeyValue(9)
                    Exit Sub
                End If
                rt = Pt / (ConstantTable2.ConstantKeyValue(0) - Pt)
                rs = Ps / (ConstantTable2.ConstantKeyValue(0) - Ps)
                OddsRatio = rt / rs

            Case 3
                H1Out = H1
                OddsRatio = H1
                ' Scales the odds-like quantity of Ps by the odds ratio, and the next line divides
                ' the result by ConstantKeyValue(0) plus itself to give Pt. This case sets Pt
                ' without the bounds checks that cases 1 and 2 use.
                Pt = OddsRatio * Ps / (ConstantTable2.ConstantKeyValue(0) - Ps)
                Pt = Pt / (ConstantTable2.ConstantKeyValue(0) + Pt)

        End Select
    End Sub


    ''' <summary>
    ''' Forms one effect measure H from H1 and H2 using the same ParmType codes: H1 itself, their
    ''' difference, their ratio, or the quotient of their odds-like terms. A marker H1, or a divisor
    ''' not above ConstantKeyValue(5), yields the marker instead of dividing. ParmType values
    ''' outside 0 to 3 leave H unchanged.
    ''' </summary>
    Private Sub ComputeEffectSize(ByRef ParmType As Integer,
                                  ByRef H1 As Double,
                                  ByRef H2 As Double,
                                  ByRef H As Double)

        If H1 = ConstantTable2.ConstantKeyValue(9) Then
            H = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        End If

        Select Case ParmType
            Case 0
                H = H1

            Case 1
                H = H1 - H2

            Case 2
                If H2 > ConstantTable2.ConstantKeyValue(5) Then
                    H = H1 / H2
                Else
                    H = ConstantTable2.ConstantKeyValue(9)
                End If

            Case 3
                ' Both values must exceed ConstantKeyValue(5) before their odds-like terms are
                ' formed, and the Den test below guards the final division.
                If H1 > ConstantTable2.ConstantKeyValue(5) And H2 > ConstantTable2.ConstantKeyValue(5) Then
                    Dim Num, Den As Double
                    Num = H1 / (ConstantTable2.ConstantKeyValue(0) - H1)
                    Den = H2 / (ConstantTable2.ConstantKeyValue(0) - H2)

                    If Den > ConstantTable2.ConstantKeyValue(5) Then
                        H = Num / Den
                    Else
                        H = ConstantTable2.ConstantKeyValue(9)
                    End If
                Else
                    H = ConstantTable2.ConstantKeyValue(9)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Fills Sigma, B2 and PDiscord from the Pt, Ps, PMT, Rho and P11 already in Detail, so
    ''' ComputeJointProbability must run first. The three outputs start as the marker, and each
    ''' stage exits once ECode is nonzero, so a failure leaves the later outputs marked.
    ''' </summary>
    Private Sub ComputeSigma(ByRef Detail As SampleSizeCalc.CorrPropDetailType)
        Dim qps, qpt, sng, a As Double
        Dim rt, rs As Double
        Dim p10, p00, p01 As Double

        Detail.B2 = ConstantTable2.ConstantKeyValue(9)
        Detail.Sigma = ConstantTable2.ConstantKeyValue(9)
        Detail.PDiscord = ConstantTable2.ConstantKeyValue(9)

        ' Rejects PMT with ConstantHashValue(8) when it is below ConstantKeyValue(5). It is also
        ' rejected when the inline If indicator (0 for PMT at or above ConstantKeyValue(0),
        ' otherwise 1) equals ConstantHashValue(0).
        If Detail.PMT < ConstantTable2.ConstantKeyValue(5) Or If(Detail.PMT >= ConstantTable2.ConstantKeyValue(0), 0, 1) = ConstantTable2.ConstantHashValue(0) Then
            Detail.ECode = ConstantTable2.ConstantHashValue(8)
        End If

        If Detail.ECode = 0 Then
            qps = Detail.Ps * (ConstantTable2.ConstantKeyValue(0) - Detail.Ps)
            qpt = Detail.Pt * (ConstantTable2.ConstantKeyValue(0) - Detail.Pt)
            sng = ConstantTable2.ConstantKeyValue(0) - Detail.PMT
            a = qps * qpt
            ' sng * a is exactly the denominator of the Sigma expression below, so this equality
            ' test keeps that division from running on it.
            If sng * a = ConstantTable2.ConstantKeyValue(5) Then
                Detail.Sigma = ConstantTable2.ConstantKeyValue(9)
                Detail.ECode = ConstantTable2.ConstantHashValue(25)
            Else
                Detail.Sigma = (qps + sng * qpt - ConstantTable2.ConstantKeyValue(8) * sng * Detail.Rho * Sqrt(a)) / (sng * qps * qpt)
                ' The expression can fall below ConstantKeyValue(5) when the Rho term outweighs
                ' the others. Only values not below that are square-rooted, and the rest set
                ' ConstantHashValue(25).
                If Detail.Sigma >= ConstantTable2.ConstantKeyValue(5) Then
                    Detail.Sigma = Sqrt(Detail.Sigma)
                Else
                    Detail.Sigma = ConstantTable2.ConstantKeyValue(9)
                    Detail.ECode = ConstantTable2.ConstantHashValue(25)
                End If
            End If
        Else
            Detail.Sigma = ConstantTable2.ConstantKeyValue(9)
        End If

        If Detail.ECode <> 0 Then Exit Sub

        ' Each check overwrites ECode, so when several fail the last matching line decides the
        ' code. For example, Pt below range together with Ps above range ends with
        ' ConstantHashValue(1).
        If Detail.Ps <= ConstantTable2.ConstantKeyValue(5) Then Detail.ECode = ConstantTable2.ConstantHashValue(1)
        If Detail.Pt <= ConstantTable2.ConstantKeyValue(5) Then Detail.ECode = ConstantTable2.ConstantHashValue(2)
        If Detail.Ps >= ConstantTable2.ConstantKeyValue(0) Then Detail.ECode = ConstantTable2.ConstantHashValue(1)
        If Detail.Pt >= ConstantTable2.ConstantKeyValue(0) Then Detail.ECode = ConstantTable2.ConstantHashValue(2)
        ' rt and rs are computed even after a range failure. B2, the difference of their
        ' logarithms, is formed only when both exceed ConstantKeyValue(5), since Log needs a
        ' positive argument.
        rt = Detail.Pt / (ConstantTable2.ConstantKeyValue(0) - Detail.Pt)
        rs = Detail.Ps / (ConstantTable2.ConstantKeyValue(0) - Detail.Ps)
        If rt > ConstantTable2.ConstantKeyValue(5) And rs > ConstantTable2.ConstantKeyValue(5) Then
            Detail.B2 = Log(rt) - Log(rs)
        Else
            Detail.ECode = ConstantTable2.ConstantHashValue(12)
        End If

        If Detail.ECode <> 0 Then Exit Sub

        ' Builds the cells of the two-by-two table from Pt, Ps and the joint cell P11.
        ' Substituting shows p01 = Ps - P11, so PDiscord = Pt + Ps - 2 * P11. Example: Pt = 0.5,
        ' Ps = 0.4 and P11 = 0.3 give p10 = 0.2, p01 = 0.1 and PDiscord = 0.3.
        p10 = Detail.Pt - Detail.P11
        p00 = ConstantTable2.ConstantKeyValue(0) - Detail.Ps - p10
        p01 = ConstantTable2.ConstantKeyValue(0) - Detail.Pt - p00
        Detail.PDiscord = p10 + p01
    End Sub


    ''' <summary>
    ''' Evaluates power for the current Detail.N: it derives Pt, gets P11 and Rho, computes Sigma
    ''' and B2, then applies the normal form chosen by AltHypo. If any step sets ECode, or Sigma is
    ''' not above ConstantKeyValue(5), PowerTrial and BetaTrial both get the marker.
    ''' </summary>
    Private Sub ComputePower(ByRef Detail As SampleSizeCalc.CorrPropDetailType)
        Dim SqrtN, ZAlpha, ZDiff, ZAlphaLower As Double
        Dim ZUpper, PowerUpper, PowerLower As Double

        ' ECode and PDiscord are reset first so that values left from a previous trial in
        ' SearchSampleSize do not block this one.
        Detail.ECode = ConstantTable2.ConstantHashValue(0)
        Detail.PDiscord = ConstantTable2.ConstantKeyValue(9)
        SetProportions(Detail.ParmType, Detail.H1, Detail.H1Out, Detail.Pt, Detail.Ps, Detail.Diff, Detail.Ratio, Detail.OddsRatio, Detail.ECode)

        If Detail.ECode = 0 Then
            ShapeCalculator2.ComputeJointProbability(Detail.RhoType, Detail.RhoIn, Detail.Pt, Detail.Ps, Detail.P11, Detail.Rho, Detail.ECode)
            If Detail.ECode = 0 Then
                ComputeSigma(Detail)
                If Detail.Sigma > ConstantTable2.ConstantKeyValue(5) And Detail.ECode = ConstantTable2.ConstantHashValue(0) Then
                    ' Recomputed here because SetProportions sets Diff only in cases 0 and 1.
                    Detail.Diff = Detail.Pt - Detail.Ps
                    SqrtN = Sqrt(Detail.N)
                    ' AltHypo is shifted by ConstantHashValue(1) to pick the upper one-sided (0),
                    ' lower one-sided (1) or two-sided (2) form. Each form compares a normal
                    ' quantile of Alpha with the shift SqrtN * B2 / Sigma.
                    Select Case Detail.AltHypo - ConstantTable2.ConstantHashValue(1)
                        Case 0
                            ZDiff = ConstantTable2.ConstantKeyValue(0) - Detail.Alpha
                            ZAlpha = ApproximationMath.StandardNormalQuantile(ZDiff)
                            ZDiff = ZAlpha - SqrtN * Detail.B2 / Detail.Sigma
                            Detail.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(ZDiff)

                        Case 1
                            ZAlphaLower = ApproximationMath.StandardNormalQuantile(Detail.Alpha)
                            ZDiff = ZAlphaLower - SqrtN * Detail.B2 / Detail.Sigma
                            Detail.PowerTrial = ApproximationMath.StandardNormalCdf(ZDiff)

                        Case 2
                            ' Alpha is divided by ConstantKeyValue(8) to split it between the two
                            ' tails, and the two tail probabilities are summed into PowerTrial.
                            ZDiff = ConstantTable2.ConstantKeyValue(0) - Detail.Alpha / ConstantTable2.ConstantKeyValue(8)
                            ZUpper = ApproximationMath.StandardNormalQuantile(ZDiff)
                            ZDiff = ZUpper - SqrtN * Detail.B2 / Detail.Sigma
                            PowerUpper = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(ZDiff)
                            ZDiff = Detail.Alpha / ConstantTable2.ConstantKeyValue(8)
                            ZDiff = ApproximationMath.StandardNormalQuantile(ZDiff) - SqrtN * Detail.B2 / Detail.Sigma
                            PowerLower = ApproximationMath.StandardNormalCdf(ZDiff)
                            Detail.PowerTrial = PowerLower + PowerUpper

                    End Select

                    Detail.BetaTrial = ConstantTable2.ConstantKeyValue(0) - Detail.PowerTrial
                Else
                    Detail.PowerTrial = ConstantTable2.ConstantKeyValue(9)
                    Detail.BetaTrial = ConstantTable2.ConstantKeyValue(9)
                End If
            Else
                Detail.PowerTrial = ConstantTable2.ConstantKeyValue(9)
                Detail.BetaTrial = ConstantTable2.ConstantKeyValue(9)
            End If
        Else
            Detail.PowerTrial = ConstantTable2.ConstantKeyValue(9)
            Detail.BetaTrial = ConstantTable2.ConstantKeyValue(9)
        End If

    End Sub

    ''' <summary>
    ''' Tries sample sizes between ConstantKeyValue(0) and GlobalState.MaxSampleSize, runs
    ''' ComputePower at each trial N and logs each successful trial through LogWriter.WriteBinLog.
    ''' The loop ends when Bin.Low equals Bin.High or a failed evaluation sets Bin.Finished. On
    ''' exit, a marked Bin.Weight also marks Detail.N.
    ''' </summary>
    Private Sub SearchSampleSize(ByRef Detail As SampleSizeCalc.CorrPropDetailType,
                                 ByRef MainForm As PASS_2025.PanelFrm)

        Dim Bin As StatModels.BinInfo
        Dim Span, NTrial As Double
        Dim LogMode As Integer

        FormNavigator.ClampToRange(Bin.Limit)
        Bin.BinCount = ConstantTable2.ConstantHashValue(2)
        Bin.Low = ConstantTable2.ConstantKeyValue(0)
        Bin.High = GlobalState.MaxSampleSize
        Bin.Iteration = ConstantTable2.ConstantHashValue(0)

        Do
            Bin.Iteration = Bin.Iteration + ConstantTable2.ConstantHashValue(1)
            Span = Bin.High - Bin.Low
            ' A span at or below ConstantKeyValue(0) moves Low onto High, which meets the loop's
            ' exit test after this pass.
            If Span <= ConstantTable2.ConstantKeyValue(0) Then
                Bin.Low = Bin.High
                Span = ConstantTable2.ConstantKeyValue(5)
            End If

            ' Wide spans place the trial at a fixed fraction of the span above Low, with its own
            ' fraction for each of three width thresholds, and narrow spans use the midpoint. Fix
            ' drops the fractional part, so 37.9 becomes 37.
            If Span > ConstantTable2.ConstantKeyValue(42) Then
                NTrial = Fix(Bin.Low + Span * ConstantTable2.ConstantKeyValue(43))
            ElseIf Span > ConstantTable2.ConstantKeyValue(44) Then
                NTrial = Fix(Bin.Low + Span * ConstantTable2.ConstantKeyValue(45))
            ElseIf Span > ConstantTable2.ConstantKeyValue(46) Then
                NTrial = Fix(Bin.Low + Span * ConstantTable2.ConstantKeyValue(47))
            Else
                NTrial = Fix((Bin.Low + Bin.High) / ConstantTable2.ConstantKeyValue(8))
            End If

            ' Detail.N is overwritten on each trial, so after the loop it holds the last trial N
            ' or the marker.
            Detail.N = NTrial
            ComputePower(Detail)
            Bin.Power = Detail.Power

            ' A successful trial stores its power in Bin.Weight and its N in Bin.Result before
            ' logging. A failure marks N, Weight and Result and sets Finished, so the loop stops
            ' at once.
            If Detail.ECode = 0 Then
                Bin.Weight = Detail.PowerTrial
                Bin.Result = NTrial
                LogMode = ConstantTable2.ConstantHashValue(0)
                LogWriter.WriteBinLog(LogMode, Bin, MainForm)
            Else
                Detail.N = ConstantTable2.ConstantKeyValue(9)
                Bin.Weight = ConstantTable2.ConstantKeyValue(9)
                Bin.Result = ConstantTable2.ConstantKeyValue(9)
                Bin.Finished = ConstantTable2.ConstantHashValue(1)
            End If
        Loop Until Bin.Low = Bin.High Or Bin.Finished <> 0

        If Bin.Weight = ConstantTable2.ConstantKeyValue(9) Then
            Detail.N = ConstantTable2.ConstantKeyValue(9)
        End If

    End Sub


End Module
