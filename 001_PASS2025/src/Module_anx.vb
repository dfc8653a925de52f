' Computes sample-size and power figures for three analyses: a log-rank comparison of two survival
' proportions, a logistic-regression effect, and a mixture-of-binomials calculation. Every numeric
' constant comes from the ConstantTable2 lookups, and normal quantiles and CDFs come from
' ApproximationMath. In the log-rank path, SolveLogRankSampleSize derives an event count and a
' whole sample size, then passes them to ComputeLogRankPower to get the power actually reached;
' both use ComputeAlphaZ for the critical value. ComputeLogisticPower relies on ComputeOddsRatio,
' which runs in either direction depending on UseR. The loader routines copy one column, Index3,
' of RunArray1 into ByRef scalars, and all results go back through ByRef parameters.
Imports System.Math

Module LogRankCalculator
    ''' <summary>
    ''' Msg counts the validations that pass: one step for a distinct, in-range survival pair and
    ''' one for an in-range P2. The formula runs only when Msg reaches ConstantHashValue(2);
    ''' otherwise the outputs receive entry 9 of ConstantKeyValue.
    ''' </summary>
    Private Sub SolveLogRankSampleSize(ByRef NQuant As Double, ByRef NEvents As Double, ByRef S1 As Double, ByRef S2 As Double, ByRef P2 As Double, ByRef Alpha As Double, ByRef HazardRatio As Double, ByRef Beta As Double, ByRef ActualBeta As Double, ByRef ActualPower As Double, ByRef AnalysisIn1 As PowerTypes.PASSLogRankType)
        Dim ZBeta, ZAlpha, Arg As Double
        Dim Msg As Integer = ConstantTable2.ConstantHashValue(0)
        ' HazardRatio is reset first, so a failed survival check leaves the table value and not
        ' whatever the caller passed in.
        HazardRatio = ConstantTable2.ConstantKeyValue(5)
        If S1 > ConstantTable2.ConstantKeyValue(5) And S1 < ConstantTable2.ConstantKeyValue(0) Then
            ' Both survival proportions must lie strictly between entries 5 and 0, and they must
            ' differ, before the pair counts toward Msg.
            If (S2 > ConstantTable2.ConstantKeyValue(5) And S2 < ConstantTable2.ConstantKeyValue(0)) AndAlso S1 <> S2 Then
                HazardRatio = Log(S2) / Log(S1)
                Msg = ConstantTable2.ConstantHashValue(1)
            End If
        End If
        Dim RC As Double = ConstantTable2.ConstantKeyValue(0)
        If P2 > ConstantTable2.ConstantKeyValue(5) And P2 < ConstantTable2.ConstantKeyValue(0) Then
            ' RC is the allocation ratio built from P2. If P2 fails its range check, RC keeps
            ' entry 0, but Msg then falls short and this value is never used.
            RC = (ConstantTable2.ConstantKeyValue(0) - P2) / P2
            Msg = Msg + ConstantTable2.ConstantHashValue(1)
        End If
        If Msg = ConstantTable2.ConstantHashValue(2) Then
            ComputeAlphaZ(Alpha, ZAlpha, AnalysisIn1)
            Arg = ConstantTable2.ConstantKeyValue(0) - Beta
            ZBeta = ApproximationMath.StandardNormalQuantile(Arg)
            ' The event count is built in two steps: first the combined z-score times the hazard
            ' term, then that result is squared and divided by RC.
            NEvents = (ZAlpha + ZBeta) * (ConstantTable2.ConstantKeyValue(0) + RC * HazardRatio) / (ConstantTable2.ConstantKeyValue(0) - HazardRatio)
            NEvents = NEvents * NEvents / RC
            ' The events are converted to subjects by dividing by the event probability of each
            ' group, weighted by RC.
            NQuant = (ConstantTable2.ConstantKeyValue(0) + RC) * NEvents / (RC * (ConstantTable2.ConstantKeyValue(0) - S2) + (ConstantTable2.ConstantKeyValue(0) - S1))
            ' The size is inflated for Loss1, and entry 100 is added before Int truncates, so
            ' NQuant leaves as a whole number.
            NQuant = Int(NQuant / (ConstantTable2.ConstantKeyValue(0) - AnalysisIn1.Loss1) + ConstantTable2.ConstantKeyValue(100))
            ' Power is recomputed at the rounded NQuant, so ActualPower reflects the size actually
            ' reported rather than the target Beta.
            ComputeLogRankPower(NQuant, NEvents, S1, S2, P2, Alpha, HazardRatio, ActualBeta, ActualPower, AnalysisIn1)
            Exit Sub
        End If
        ' On the failure path NEvents keeps whatever value it had on entry; only the three outputs
        ' below are overwritten with entry 9.
        NQuant = ConstantTable2.ConstantKeyValue(9)
        ActualPower = ConstantTable2.ConstantKeyValue(9)
        ActualBeta = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Computes the normal-approximation power of the log-rank test for a given NQuant. Unlike the
    ''' solver, it also accepts S1 equal to S2, and it overwrites the caller's HazardRatio.
    ''' </summary>
    Private Sub ComputeLogRankPower(ByRef NQuant As Double, ByRef NEvents As Double, ByRef S1 As Double, ByRef S2 As Double, ByRef P2 As Double, ByRef Alpha As Double, ByRef HazardRatio As Double, ByRef ActualBeta As Double, ByRef ActualPower As Double, ByRef AnalysisIn1 As PowerTypes.PASSLogRankType)
        Dim ZAlpha As Double
        HazardRatio = ConstantTable2.ConstantKeyValue(5)
        If S1 > ConstantTable2.ConstantKeyValue(5) And S1 < ConstantTable2.ConstantKeyValue(0) Then
            If S2 > ConstantTable2.ConstantKeyValue(5) And S2 < ConstantTable2.ConstantKeyValue(0) Then
                HazardRatio = Log(S2) / Log(S1)
            End If
        End If
        Dim NAdj, Z As Double
        Dim Ratio As Double = ConstantTable2.ConstantKeyValue(0)
        If P2 > ConstantTable2.ConstantKeyValue(5) And P2 < ConstantTable2.ConstantKeyValue(0) Then
            Ratio = (ConstantTable2.ConstantKeyValue(0) - P2) / P2
        End If
        ' The loss adjustment is applied only when Loss1 lies strictly inside the range. The
        ' shrunk size is truncated by Int after adding entry 52.
        If AnalysisIn1.Loss1 > ConstantTable2.ConstantKeyValue(5) And AnalysisIn1.Loss1 < ConstantTable2.ConstantKeyValue(0) Then
            NAdj = Int(NQuant * (ConstantTable2.ConstantKeyValue(0) - AnalysisIn1.Loss1) + ConstantTable2.ConstantKeyValue(52))
        Else
            NAdj = NQuant
        End If
        ' Z first holds the weighted expected event count. Abs keeps the square root below defined
        ' even if that count comes out negative.
        Z = NAdj * Ratio * (Ratio * (ConstantTable2.ConstantKeyValue(0) - S2) + (ConstantTable2.ConstantKeyValue(0) - S1)) / (ConstantTable2.ConstantKeyValue(0) + Ratio)
        Z = Abs(ConstantTable2.ConstantKeyValue(0) - HazardRatio) * Sqrt(Abs(Z)) / (ConstantTable2.ConstantKeyValue(0) + Ratio * HazardRatio)
        ComputeAlphaZ(Alpha, ZAlpha, AnalysisIn1)
        ' Power is the normal CDF of the effect statistic minus the critical value ZAlpha, so a
        ' larger NAdj or a hazard ratio further from entry 0 raises it.
        Z = Z - ZAlpha
        ActualPower = ApproximationMath.StandardNormalCdf(Z)
        ActualBeta = ConstantTable2.ConstantKeyValue(0) - ActualPower
    End Sub

    ''' <summary>
    ''' After AltHypo is shifted by ConstantHashValue(1), values from 0 up to ConstantHashValue(1)
    ''' use the whole Alpha. Any other value divides Alpha by entry 8 before taking the quantile.
    ''' </summary>
    Private Sub ComputeAlphaZ(ByRef Alpha As Double, ByRef ZAlpha As Double, ByRef AnalysisIn1 As PowerTypes.PASSLogRankType)
        Dim Arg As Double
        Dim AltHypo As Integer = AnalysisIn1.AltHypo
        Select Case AltHypo - ConstantTable2.ConstantHashValue(1)
            Case 0 To ConstantTable2.ConstantHashValue(1)
                Arg = ConstantTable2.ConstantKeyValue(0) - Alpha
            Case Else
                Arg = ConstantTable2.ConstantKeyValue(0) - Alpha / ConstantTable2.ConstantKeyValue(8)
        End Select
        ZAlpha = ApproximationMath.StandardNormalQuantile(Arg)
    End Sub

    ''' <summary>
    ''' Reads the log-rank settings from column Index3 of RunArray1, one row per field. It resets
    ''' Index1 and Index2 and marks Test and Tside with entry 9.
    ''' </summary>
    Public Sub FillLogRankOutput(ByRef Index1 As Integer, ByRef Index2 As Integer, ByRef Index3 As Integer, ByRef Test As Double, ByRef Tside As Double, ByRef P0 As Double, ByRef P1 As Double, ByRef P2 As Double, ByRef NQuant As Double, ByRef NRepet As Double, ByRef Loss1 As Double, ByRef Loss2 As Double, ByRef RunArray1(,) As Double, ByRef AnalysisIn1 As PowerTypes.PASSLogRankType)
        Index1 = ConstantTable2.ConstantHashValue(0)
        Index2 = ConstantTable2.ConstantHashValue(0)
        P0 = RunArray1(ConstantTable2.ConstantHashValue(1), Index3)
        P1 = RunArray1(ConstantTable2.ConstantHashValue(2), Index3)
        P2 = RunArray1(ConstantTable2.ConstantHashValue(12), Index3)
        NQuant = RunArray1(ConstantTable2.ConstantHashValue(7), Index3)
        Loss2 = RunArray1(ConstantTable2.ConstantHashValue(15), Index3)
        Loss1 = RunArray1(ConstantTable2.ConstantHashValue(8), Index3)
        ' NRepet is derived rather than read: it is the complement of Loss1, so Loss1 must be
        ' loaded first.
        NRepet = ConstantTable2.ConstantKeyValue(0) - Loss1
        Test = ConstantTable2.ConstantKeyValue(9)
        Tside = ConstantTable2.ConstantKeyValue(9)
    End Sub
End Module

Module LogisticRegressionCalc
    ''' <summary>
    ''' Computes the type II error for the logistic model. When P0 equals P1, Beta is set directly
    ''' and ComputeOddsRatio is not called, so OddsRatio and LogOdds stay as passed in.
    ''' </summary>
    Private Sub ComputeLogisticPower(ByRef NQuant As Double, ByRef Pct As Double, ByRef P0 As Double, ByRef P1 As Double, ByRef OddsRatio As Double, ByRef Alpha As Double, ByRef Beta As Double, ByRef BetaOut As Double, ByRef AnalysisIn1 As PowerTypes.PassLogRegType)
        Dim M As Double
        Dim LogOdds As Double
        If P0 = P1 Then
            Beta = ConstantTable2.ConstantKeyValue(0) - Alpha
        Else
            Dim PMix, ZAlpha, Arg As Double
            ' An AltHypo of 0 uses the whole Alpha; any other value splits it by entry 8.
            If AnalysisIn1.AltHypo = 0 Then
                Arg = ConstantTable2.ConstantKeyValue(0) - Alpha
                ZAlpha = ApproximationMath.StandardNormalQuantile(Arg)
            Else
                Arg = ConstantTable2.ConstantKeyValue(0) - Alpha / ConstantTable2.ConstantKeyValue(8)
                ZAlpha = ApproximationMath.StandardNormalQuantile(Arg)
            End If
            ' When UseR is nonzero this call rewrites P1 from OddsRatio, and the branch below then
            ' uses that derived P1.
            ComputeOddsRatio(P0, P1, OddsRatio, LogOdds, AnalysisIn1.UseR)
            If AnalysisIn1.XType = 0 Then
                ' With XType 0, the power is built from the two proportions and their Pct-weighted
                ' mix. Pct appears as a divisor, so Pct must be nonzero.
                PMix = (ConstantTable2.ConstantKeyValue(0) - Pct) * P0 + Pct * P1
                M = Abs(P0 - P1) * Sqrt(Abs(NQuant * (ConstantTable2.ConstantKeyValue(0) - Pct))) - ZAlpha * Sqrt(Abs(PMix * (ConstantTable2.ConstantKeyValue(0) - PMix) / Pct))
                M = M / Sqrt(Abs(P0 * (ConstantTable2.ConstantKeyValue(0) - P0) + P1 * (ConstantTable2.ConstantKeyValue(0) - P1) * (ConstantTable2.ConstantKeyValue(0) - Pct) / Pct))
            Else
                ' Any other XType uses the log odds scaled by the square root of NQuant times the
                ' P0 variance term.
                M = Abs(LogOdds) * Sqrt(Abs(NQuant * P0 * (ConstantTable2.ConstantKeyValue(0) - P0))) - ZAlpha
            End If
            Beta = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(M)
        End If
        ' The result goes to both Beta and BetaOut, so callers may read either one.
        BetaOut = Beta
    End Sub

    ''' <summary>
    ''' With UseR = 0 it derives OddsRatio from P0 and P1. Otherwise it derives P1 from P0 and
    ''' OddsRatio. Any out-of-range input yields entry 9 for whichever value is being derived.
    ''' </summary>
    Private Sub ComputeOddsRatio(ByRef P0 As Double, ByRef P1 As Double, ByRef OddsRatio As Double, ByRef LogOdds As Double, ByRef UseR As Integer)
        If UseR = 0 Then
            If ConstantTable2.ConstantKeyValue(5) < P1 And P1 < ConstantTable2.ConstantKeyValue(0) And ConstantTable2.ConstantKeyValue(5) < P0 And P0 < ConstantTable2.ConstantKeyValue(0) Then
                OddsRatio = P1 / (ConstantTable2.ConstantKeyValue(0) - P1) / (P0 / (ConstantTable2.ConstantKeyValue(0) - P0))
            Else
                OddsRatio = ConstantTable2.ConstantKeyValue(9)
            End If
        Else
            If ConstantTable2.ConstantKeyValue(5) < P0 And P0 < ConstantTable2.ConstantKeyValue(0) And OddsRatio > ConstantTable2.ConstantKeyValue(5) Then
                P1 = OddsRatio * P0 / (ConstantTable2.ConstantKeyValue(0) - P0 * (ConstantTable2.ConstantKeyValue(0) - OddsRatio))
            Else
                P1 = ConstantTable2.ConstantKeyValue(9)
            End If
        End If
        ' LogOdds is taken only for an odds ratio above entry 5; otherwise it receives entry 90 in
        ' place of the logarithm.
        If OddsRatio > ConstantTable2.ConstantKeyValue(5) Then
            LogOdds = Log(OddsRatio)
        Else
            LogOdds = ConstantTable2.ConstantKeyValue(90)
        End If
    End Sub

    ''' <summary>
    ''' Loads the logistic inputs from column Index3. The rows map to different fields than in the
    ''' log-rank loader; for example, row ConstantHashValue(7) fills Loss1 here but NQuant there.
    ''' </summary>
    Private Sub LoadLogisticInputs(ByRef Index1 As Integer, ByRef Index2 As Integer, ByRef Index3 As Integer, ByRef Test As Double, ByRef Tside As Double, ByRef P0 As Double, ByRef P1 As Double, ByRef P2 As Double, ByRef NQuant As Double, ByRef NRepet As Double, ByRef Loss1 As Double, ByRef Loss2 As Double, ByRef CurveInc As Double, ByRef RunArray1(,) As Double, ByRef FromFile As Double, ByRef AnalysisIn1 As PowerTypes.PassLogRegType)
        Index1 = ConstantTable2.ConstantHashValue(0)
        Index2 = ConstantTable2.ConstantHashValue(0)
        P0 = RunArray1(ConstantTable2.ConstantHashValue(1), Index3)
        ' With UseR = 0, row 2 is P1 and is pulled inside the range using entries 47 and 87.
        ' Otherwise row 2 is NQuant, and P1 gets entry 5 until ComputeOddsRatio derives it.
        If AnalysisIn1.UseR = 0 Then
            P1 = RunArray1(ConstantTable2.ConstantHashValue(2), Index3)
            If P1 <= ConstantTable2.ConstantKeyValue(5) Then
                P1 = ConstantTable2.ConstantKeyValue(47)
            End If
            If P1 >= ConstantTable2.ConstantKeyValue(0) Then
                P1 = ConstantTable2.ConstantKeyValue(87)
            End If
        Else
            P1 = ConstantTable2.ConstantKeyValue(5)
            NQuant = RunArray1(ConstantTable2.ConstantHashValue(2), Index3)
        End If
        NRepet = RunArray1(ConstantTable2.ConstantHashValue(12), Index3)
        Loss1 = RunArray1(ConstantTable2.ConstantHashValue(7), Index3)
        Loss2 = RunArray1(ConstantTable2.ConstantHashValue(15), Index3)
        P2 = RunArray1(ConstantTable2.ConstantHashValue(8), Index3)
        ' The stored curve increment is divided by entry 10 before use.
        CurveInc = RunArray1(ConstantTable2.ConstantHashValue(6), Index3) / ConstantTable2.ConstantKeyValue(10)
        FromFile = ConstantTable2.ConstantKeyValue(0) - Loss1
        Test = ConstantTable2.ConstantKeyValue(9)
        Tside = ConstantTable2.ConstantKeyValue(9)
    End Sub
End Module

Module MccCalculator
    ''' <summary>
    ''' Builds weights for the outcomes 0 through N as a W / WComp mix of two binomial
    ''' distributions, using the shifted probabilities PUpper and PLower, scaled by Total. From
    ''' these weights it forms a mean, an SD, an SE and a Shift, and Power comes from two normal
    ''' CDFs around that mean.
    ''' </summary>
    Public Sub ComputeConfidenceBounds(ByRef Ratio As Double, ByRef Prob As Double, ByRef Scale As Double, ByRef N As Double, ByRef Total As Double, ByRef Z As Double, ByRef Beta As Double, ByRef Power As Double, ByRef AnalysisIn1 As PowerTypes.PASSMCCType)
        Dim V1, Coef, PrevCoef, QLower, QUpper, PLower, PUpper, WComp, W, RootTerm, VarTerm, RatioLess, Mix As Double
        Dim Weights() As Object
        ' Scale values equal to entry 0 or entry 49 are replaced by entries 111 and 713 before any
        ' arithmetic.
        If Scale = ConstantTable2.ConstantKeyValue(0) Then
            Scale = ConstantTable2.ConstantKeyValue(111)
        End If
        If Scale = ConstantTable2.ConstantKeyValue(49) Then
            Scale = ConstantTable2.ConstantKeyValue(713)
        End If
        Dim CdfHigh, CdfLow, ZHigh, ZLow, Shift, SE, VarSum, SD, MeanValue, Sum As Double
        Dim Index As Integer
        Dim Q As Double = ConstantTable2.ConstantKeyValue(0) - Prob
        Mix = Ratio * Prob + Q
        RatioLess = Ratio - ConstantTable2.ConstantKeyValue(0)
        VarTerm = RatioLess * RatioLess * Prob * Q * Scale * Scale
        RootTerm = Sqrt(Scale * Scale * RatioLess * RatioLess + ConstantTable2.ConstantKeyValue(50) * Ratio)
        ' W is the mixing weight of the upper component, derived from Ratio, Prob and Scale.
        ' PUpper and PLower then sit on opposite sides of Prob in proportion to WComp/W and
        ' W/WComp.
        W = ConstantTable2.ConstantKeyValue(8) * Ratio * Prob * Mix + VarTerm - RatioLess * Prob * Q * Scale * RootTerm
        W = W / (ConstantTable2.ConstantKeyValue(8) * (Mix * Mix + VarTerm))
        WComp = ConstantTable2.ConstantKeyValue(0) - W
        PUpper = Prob + Scale * Sqrt(WComp * Prob * Q / W)
        PLower = Prob - Scale * Sqrt(W * Prob * Q / WComp)
        QUpper = ConstantTable2.ConstantKeyValue(0) - PUpper
        QLower = ConstantTable2.ConstantKeyValue(0) - PLower
        PrevCoef = ConstantTable2.ConstantKeyValue(0)
        Coef = N
        ' Weights holds one slot per outcome 0..N, indexed by CInt(V1). Its elements are Object,
        ' so the sums below are late-bound.
        Weights = New Object(CInt(N) + ConstantTable2.ConstantHashValue(1) - 1) {}
        For V1 = ConstantTable2.ConstantKeyValue(0) To N Step ConstantTable2.ConstantKeyValue(0)
            Index = CInt(V1)
            ' Coef is the binomial coefficient for V1 in the lower component. PrevCoef lags one
            ' step behind, so the upper component pairs the coefficient for V1 minus entry 0 with
            ' the matching shifted exponents.
            Weights(Index) = Total * (W * PrevCoef * PUpper ^ (V1 - ConstantTable2.ConstantKeyValue(0)) * QUpper ^ (N - V1 + ConstantTable2.ConstantKeyValue(0)) + WComp * Coef * PLower ^ V1 * QLower ^ (N - V1))
            PrevCoef = Coef
            ' The coefficient is advanced multiplicatively by (N - V1) / (V1 + entry 0), which
            ' avoids computing factorials.
            Coef = Coef * (N - V1) / (V1 + ConstantTable2.ConstantKeyValue(0))
        Next
        Sum = ConstantTable2.ConstantKeyValue(5)
        For V1 = ConstantTable2.ConstantKeyValue(0) To N Step ConstantTable2.ConstantKeyValue(0)
            Sum = Sum + V1 * Weights(CInt(V1))
        Next
        MeanValue = ConstantTable2.ConstantKeyValue(0) / (N + ConstantTable2.ConstantKeyValue(0)) * Sum
        Sum = ConstantTable2.ConstantKeyValue(5)
        For V1 = ConstantTable2.ConstantKeyValue(0) To N Step ConstantTable2.ConstantKeyValue(0)
            Sum = Sum + V1 * Weights(CInt(V1)) * (N - V1 + ConstantTable2.ConstantKeyValue(0))
        Next
        SD = Sqrt(ConstantTable2.ConstantKeyValue(0) / (N + ConstantTable2.ConstantKeyValue(0)) ^ ConstantTable2.ConstantKeyValue(8) * Sum)
        Sum = ConstantTable2.ConstantKeyValue(5)
        For V1 = ConstantTable2.ConstantKeyValue(0) To N Step ConstantTable2.ConstantKeyValue(0)
            Sum = Sum + Weights(CInt(V1))
        Next
        VarSum = ConstantTable2.ConstantKeyValue(5)
        For V1 = ConstantTable2.ConstantKeyValue(0) To N Step ConstantTable2.ConstantKeyValue(0)
            VarSum = VarSum + V1 * Weights(CInt(V1)) * Ratio * (N - V1 + ConstantTable2.ConstantKeyValue(0)) / (V1 * Ratio + N - V1 + ConstantTable2.ConstantKeyValue(0)) ^ ConstantTable2.ConstantKeyValue(8)
        Next
        SE = Sqrt(VarSum)
        Shift = ConstantTable2.ConstantKeyValue(5)
        For V1 = ConstantTable2.ConstantKeyValue(0) To N Step ConstantTable2.ConstantKeyValue(0)
            Shift = Shift + V1 * Weights(CInt(V1)) * Ratio / (V1 * Ratio + N - V1 + ConstantTable2.ConstantKeyValue(0))
        Next
        ' The two bounds lie Z standard deviations either side of MeanValue minus Shift, and each
        ' is scaled by SE before the normal CDF is taken.
        ZLow = (MeanValue - Shift - Z * SD) / SE
        ZHigh = (MeanValue - Shift + Z * SD) / SE
        CdfLow = ApproximationMath.StandardNormalCdf(ZLow)
        CdfHigh = ApproximationMath.StandardNormalCdf(ZHigh)
        ' Power combines the two tail CDFs with entry 0, and Beta is its complement.
        Power = CdfLow - CdfHigh + ConstantTable2.ConstantKeyValue(0)
        Beta = ConstantTable2.ConstantKeyValue(0) - Power
    End Sub

    Public Sub ClampAndTransform(ByRef Alpha As Double, ByRef ZValue As Double, ByRef AnalysisIn1 As PowerTypes.PASSMCCType)
        ' Alpha at or beyond either bound is replaced by a default before the quantile is taken,
        ' so StandardNormalQuantile only sees values from the open range.
        Dim Below As Integer = If(Alpha <= ConstantTable2.ConstantKeyValue(5), 0, 1)
        ' Below and Above drop to 0 when Alpha reaches either bound; either flag matching
        ' ConstantHashValue(0) triggers the replacement.
        Dim Above As Integer = If(Alpha >= ConstantTable2.ConstantKeyValue(0), 0, 1)
        If Below = ConstantTable2.ConstantHashValue(0) Or Above = ConstantTable2.ConstantHashValue(0) Then
            Alpha = ConstantTable2.ConstantKeyValue(55)
        End If
        Dim Arg As Double = Alpha / ConstantTable2.ConstantKeyValue(8)
        ' The quantile is taken at Alpha divided by entry 8, and its sign is negated before it is
        ' stored in ZValue.
        ZValue = -ApproximationMath.StandardNormalQuantile(Arg)
    End Sub

    ''' <summary>
    ''' Reads the remaining inputs from column Index3 of RunArray1, one row per field. P0 is floored
    ''' to entry 47 when it is at or below entry 5.
    ''' </summary>
    Public Sub LoadMccInputs(ByRef Index1 As Integer, ByRef Index2 As Integer, ByRef Index3 As Integer, ByRef Test As Double, ByRef Tside As Double, ByRef P0 As Double, ByRef P1 As Double, ByRef P2 As Double, ByRef NQuant As Double, ByRef NRepet As Double, ByRef RunArray1(,) As Double, ByRef R As Double, ByRef Delta As Double, ByRef Y As Double, ByRef T As Double, ByRef AnalysisIn1 As PowerTypes.PASSMCCType)
        Index1 = ConstantTable2.ConstantHashValue(0)
        Index2 = ConstantTable2.ConstantHashValue(0)
        P0 = RunArray1(ConstantTable2.ConstantHashValue(1), Index3)
        If P0 <= ConstantTable2.ConstantKeyValue(5) Then
            P0 = ConstantTable2.ConstantKeyValue(47)
        End If
        P1 = RunArray1(ConstantTable2.ConstantHashValue(2), Index3)
        P2 = RunArray1(ConstantTable2.ConstantHashValue(12), Index3)
        NQuant = RunArray1(ConstantTable2.ConstantHashValue(7), Index3)
        NRepet = RunArray1(ConstantTable2.ConstantHashValue(15), Index3)
        Delta = RunArray1(ConstantTable2.ConstantHashValue(8), Index3)
        Y = RunArray1(ConstantTable2.ConstantHashValue(6), Index3)
        ' T copies Y, and R is Y's complement, so all three come from the same row.
        T = Y
        R = ConstantTable2.ConstantKeyValue(0) - Y
        Test = ConstantTable2.ConstantKeyValue(9)
        Tside = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Names eight positions numbered 0 to 7. The enum is Private, so only code inside this module
    ''' can refer to them.
    ''' </summary>
    Private Enum SampleParameter As Integer
        Test = 0
        Lambda = 1
        P0 = 2
        Gamma = 3
        N = 4
        M = 5
        Alpha = 6
        Power = 7
    End Enum
End Module
