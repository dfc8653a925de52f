''' <summary>
''' Confidence intervals for two independent proportions given as a 2 x 2 table: A events and
''' B non-events in group 1, C events and D non-events in group 2 (p1 = A / (A + B),
''' p2 = C / (C + D)). The vaccine-efficacy and odds-ratio precision procedures take their limits
''' from here (VE = 1 - ratio, so the ratio's lower limit gives VE's upper limit).
''' </summary>
''' <remarks>
''' <para>Method codes. The procedures pass one code per interval method; the codes and the
''' methods they select are:</para>
''' <para>ComputeIntervalByMethod (z is the critical value):
''' 19 ratio p1/p2, Miettinen-Nurminen score; 119 ratio, Farrington-Manning (Koopman) score;
''' 219 and 220 ratio, Katz logarithm; 5 ratio, Walter logarithm (0.5 added to each count);
''' 20 odds ratio, Miettinen-Nurminen score; 120 odds ratio, Farrington-Manning score.</para>
''' <para>ComputeConfidenceInterval: 6 ratio, exact conditional interval (Clopper-Pearson limits
''' for the share of events in group 1, A / (A + C), turned into a ratio; exact for rare events).</para>
''' <para>ComputeStratumEstimates (the block carries the four cells and Alpha, the two-sided
''' error rate): 5 odds ratio, exact conditional (Cornfield); 3 odds ratio, mid-P exact (and the
''' ratio p1/p2 by the MOVER-R Wilson method of Donner and Zou, where the block keeps UCL and LCL
''' apart from the odds-ratio limits); 2 odds ratio, Cornfield
''' approximate with continuity correction; 6 Woolf logit; 0 Gart adjusted logit (0.5 added to
''' each cell); 1 Miettinen test-based.</para>
''' <para>Limits that do not exist (a zero count puts a limit at 0 or at infinity) or cannot be
''' found come back as ConstantKeyValue(9), the program's no-value mark, which the callers test
''' for. Exact methods round the four counts to whole numbers first.</para>
''' </remarks>
Partial Module ConfidenceLimitCalc

    ''' <summary>The program's no-value mark (ConstantKeyValue(9)).</summary>
    Private Const NoValue As Double = -999999999.0

#Region "Entry points"

    ''' <summary>
    ''' Interval for the ratio (codes 19, 119, 219, 220, 5) or the odds ratio (codes 20, 120) of
    ''' the two proportions, at critical value Z. Limits.Value is the estimate and Limits.SE the
    ''' standard error of its logarithm (when it exists). An unknown code leaves every field at
    ''' the no-value mark.
    ''' </summary>
    Public Sub ComputeIntervalByMethod(ByVal Method As Integer, ByVal A As Double, ByVal B As Double, ByVal C As Double, ByVal D As Double,
                                       ByVal Z As Double, ByRef Limits As StatModels.ConLimType)
        Dim lower As Double = NoValue, upper As Double = NoValue, estimate As Double = NoValue, se As Double = NoValue
        Z = Math.Abs(Z)
        Select Case Method
            Case 19 : RatioScore(A, B, C, D, Z, True, lower, upper, estimate)
            Case 119 : RatioScore(A, B, C, D, Z, False, lower, upper, estimate)
            Case 219, 220 : RatioLog(A, B, C, D, Z, 0.0, lower, upper, estimate, se)
            Case 5 : RatioLog(A, B, C, D, Z, 0.5, lower, upper, estimate, se)
            Case 20 : OddsRatioScore(A, B, C, D, Z, True, lower, upper, estimate)
            Case 120 : OddsRatioScore(A, B, C, D, Z, False, lower, upper, estimate)
        End Select
        Limits.Lower = lower
        Limits.Upper = upper
        Limits.Value = estimate
        Limits.SE = se
    End Sub

    ''' <summary>
    ''' Exact conditional interval for the ratio p1/p2 (code 6) at critical value Z: the
    ''' Clopper-Pearson limits for A / (A + C) at the two-sided level that Z gives, turned into
    ''' ratios by R = q / (1 - q) * (C + D) / (A + B). Another code leaves the no-value mark.
    ''' </summary>
    Public Sub ComputeConfidenceInterval(ByVal Method As Integer, ByVal A As Double, ByVal B As Double, ByVal C As Double, ByVal D As Double,
                                         ByVal Z As Double, ByRef Limits As StatModels.ConLimType)
        Dim lower As Double = NoValue, upper As Double = NoValue, estimate As Double = NoValue
        If Method = 6 Then
            Dim alpha As Double = 2.0 * (1.0 - NormalCdf(Math.Abs(Z)))
            RatioExactConditional(A, B, C, D, alpha, lower, upper, estimate)
        End If
        Limits.Lower = lower
        Limits.Upper = upper
        Limits.Value = estimate
        Limits.SE = NoValue
    End Sub

    ''' <summary>
    ''' Odds-ratio intervals from the 2 x 2 table held in Block (and, for code 3, the MOVER-R
    ''' Wilson interval of the ratio). The block types of the procedures name their fields
    ''' differently, so they are found by name: the cells are var1, var2, varr, vars or aszb,
    ''' aszc, aszd, asze or CellA to CellD; the error rate is Alpha or aszf. The interval goes to
    ''' the field(s) of the code: 5 aszz / Limits15, 3 atai and ataj / Upper12 and Lower12 (and
    ''' the ratio to UCL and LCL where those are members of their own), 2 aszy / Limits2, 6 ataa
    ''' / Limits8, 0 aszw / Limits0, 1 aszx / Limits1. A member the block does not have is
    ''' skipped; names are matched in any case.
    ''' </summary>
    Public Sub ComputeStratumEstimates(ByVal Method As Integer, ByRef Block As Object)
        ' The block is worked on through a ValueType reference: a value passed on as Object would
        ' be copied (VB copies boxed structures it passes as Object), and the changes lost. The
        ' box goes back to the caller's structure through the ByRef parameter.
        Dim box As System.ValueType = TryCast(Block, System.ValueType)
        If box Is Nothing Then Return
        FillStratumEstimates(Method, box)
        Block = box
    End Sub

    Private Sub FillStratumEstimates(ByVal Method As Integer, ByVal Block As System.ValueType)
        Dim a As Double = ReadMember(Block, 0.0, "var1", "aszb", "CellA")
        Dim b As Double = ReadMember(Block, 0.0, "var2", "aszc", "CellB")
        Dim c As Double = ReadMember(Block, 0.0, "varr", "aszd", "CellC")
        Dim d As Double = ReadMember(Block, 0.0, "vars", "asze", "CellD")
        Dim alpha As Double = ReadMember(Block, 0.05, "Alpha", "aszf")
        If Not (alpha > 0.0 AndAlso alpha < 1.0) Then alpha = 0.05
        Dim z As Double = NormalQuantile(1.0 - alpha / 2.0)

        Dim lower As Double = NoValue, upper As Double = NoValue, estimate As Double = NoValue, se As Double = NoValue
        Select Case Method
            Case 5
                OddsRatioExact(a, b, c, d, alpha, False, lower, upper, estimate)
                WriteLimits(Block, lower, upper, estimate, se, "aszz", "Limits15")
            Case 3
                ' The ratio goes to UCL and LCL first and the odds ratio to atai and ataj after it:
                ' where the block makes UCL and LCL other names of atai and ataj, the odds ratio
                ' (which two of the three calling procedures want) is what stays.
                Dim rl As Double = NoValue, ru As Double = NoValue, re As Double = NoValue
                RatioMoverWilson(a, b, c, d, z, rl, ru, re)
                WriteMember(Block, ru, "UCL")
                WriteMember(Block, rl, "LCL")
                OddsRatioExact(a, b, c, d, alpha, True, lower, upper, estimate)
                WriteMember(Block, upper, "atai", "Upper12")
                WriteMember(Block, lower, "ataj", "Lower12")
            Case 2
                OddsRatioCornfield(a, b, c, d, z, lower, upper, estimate)
                WriteLimits(Block, lower, upper, estimate, se, "aszy", "Limits2")
            Case 6
                OddsRatioLogit(a, b, c, d, z, 0.0, lower, upper, estimate, se)
                WriteLimits(Block, lower, upper, estimate, se, "ataa", "Limits8")
            Case 0
                OddsRatioLogit(a, b, c, d, z, 0.5, lower, upper, estimate, se)
                WriteLimits(Block, lower, upper, estimate, se, "aszw", "Limits0")
            Case 1
                OddsRatioTestBased(a, b, c, d, z, lower, upper, estimate)
                WriteLimits(Block, lower, upper, estimate, se, "aszx", "Limits1")
        End Select
    End Sub

#End Region

#Region "Ratio of proportions"

    ''' <summary>
    ''' Score interval for p1/p2: the ratios theta whose statistic
    ''' (p1 - theta p2) / sqrt(V(theta)) lies within +-z, V taken at the maximum-likelihood
    ''' proportions under p1 = theta p2 (Farrington-Manning; times N / (N - 1) for
    ''' Miettinen-Nurminen).
    ''' </summary>
    Private Sub RatioScore(ByVal a As Double, ByVal b As Double, ByVal c As Double, ByVal d As Double, ByVal z As Double,
                           ByVal nurminen As Boolean, ByRef lower As Double, ByRef upper As Double, ByRef estimate As Double)
        Dim n1 As Double = a + b, n2 As Double = c + d
        If Not ValidTable(a, b, c, d) OrElse a + c <= 0 Then Return
        If c > 0 Then estimate = (a / n1) / (c / n2)
        Dim f As Func(Of Double, Double) = Function(t As Double) RatioScoreStatistic(a, n1, c, n2, Math.Exp(t), nurminen)
        lower = If(a > 0, Math.Exp(SolveDecreasing(f, z)), 0.0)
        upper = If(c > 0, Math.Exp(SolveDecreasing(f, -z)), NoValue)
    End Sub

    Private Function RatioScoreStatistic(ByVal x1 As Double, ByVal n1 As Double, ByVal x2 As Double, ByVal n2 As Double, ByVal theta As Double, ByVal nurminen As Boolean) As Double
        Dim n As Double = n1 + n2
        Dim qa As Double = n * theta
        Dim qb As Double = -(n1 * theta + x1 + n2 + x2 * theta)
        Dim qc As Double = x1 + x2
        Dim disc As Double = Math.Max(qb * qb - 4.0 * qa * qc, 0.0)
        ' The smaller root, in the form that does not cancel when qa is small.
        Dim p2t As Double = 2.0 * qc / (-qb + Math.Sqrt(disc))
        Dim p1t As Double = theta * p2t
        Dim v As Double = p1t * (1.0 - p1t) / n1 + theta * theta * p2t * (1.0 - p2t) / n2
        If nurminen Then v *= n / (n - 1.0)
        Dim diff As Double = x1 / n1 - theta * x2 / n2
        If v <= 0 Then Return If(diff > 0, Double.MaxValue, If(diff < 0, -Double.MaxValue, 0.0))
        Return diff / Math.Sqrt(v)
    End Function

    ''' <summary>
    ''' Katz logarithm interval: log(p1/p2) +- z sqrt(1/A - 1/n1 + 1/C - 1/n2). With add = 0.5
    ''' every count gets 0.5 first (Walter), which also covers zero counts.
    ''' </summary>
    Private Sub RatioLog(ByVal a As Double, ByVal b As Double, ByVal c As Double, ByVal d As Double, ByVal z As Double, ByVal add As Double,
                         ByRef lower As Double, ByRef upper As Double, ByRef estimate As Double, ByRef se As Double)
        If Not ValidTable(a, b, c, d) Then Return
        Dim x1 As Double = a + add, x2 As Double = c + add
        Dim n1 As Double = a + b + add, n2 As Double = c + d + add
        If x1 <= 0 OrElse x2 <= 0 Then Return
        Dim logRatio As Double = Math.Log((x1 / n1) / (x2 / n2))
        Dim v As Double = 1.0 / x1 - 1.0 / n1 + 1.0 / x2 - 1.0 / n2
        If v < 0 Then v = 0
        se = Math.Sqrt(v)
        estimate = Math.Exp(logRatio)
        lower = Math.Exp(logRatio - z * se)
        upper = Math.Exp(logRatio + z * se)
    End Sub

    ''' <summary>Exact conditional ratio interval from the Clopper-Pearson limits of A / (A + C).</summary>
    Private Sub RatioExactConditional(ByVal a As Double, ByVal b As Double, ByVal c As Double, ByVal d As Double, ByVal alpha As Double,
                                      ByRef lower As Double, ByRef upper As Double, ByRef estimate As Double)
        If Not ValidTable(a, b, c, d) Then Return
        Dim x As Long = CLng(Math.Round(a)), m As Long = CLng(Math.Round(a + c))
        Dim n1 As Double = a + b, n2 As Double = c + d
        If m <= 0 Then Return
        Dim ql, qu As Double
        ClopperPearson(x, m, alpha, ql, qu)
        Dim scale As Double = n2 / n1
        If x < m Then estimate = x / CDbl(m - x) * scale
        lower = ql / (1.0 - ql) * scale
        upper = If(qu < 1.0, qu / (1.0 - qu) * scale, NoValue)
    End Sub

    ''' <summary>
    ''' MOVER-R Wilson interval for p1/p2 (Donner and Zou 2012): Wilson intervals (l1, u1) and
    ''' (l2, u2) for the two proportions combined by the method of variance estimates recovery.
    ''' </summary>
    Private Sub RatioMoverWilson(ByVal a As Double, ByVal b As Double, ByVal c As Double, ByVal d As Double, ByVal z As Double,
                                 ByRef lower As Double, ByRef upper As Double, ByRef estimate As Double)
        If Not ValidTable(a, b, c, d) Then Return
        Dim n1 As Double = a + b, n2 As Double = c + d
        Dim p1 As Double = a / n1, p2 As Double = c / n2
        Dim l1, u1, l2, u2 As Double
        Wilson(a, n1, z, l1, u1)
        Wilson(c, n2, z, l2, u2)
        If p2 > 0 Then estimate = p1 / p2
        Dim den As Double = u2 * (2.0 * p2 - u2)
        Dim root As Double = (p1 * p2) ^ 2 - l1 * (2.0 * p1 - l1) * den
        ' With a small group 2 the denominator can be negative; the formula still holds.
        If den <> 0 AndAlso root >= 0 Then lower = Math.Max((p1 * p2 - Math.Sqrt(root)) / den, 0.0)
        den = l2 * (2.0 * p2 - l2)
        root = (p1 * p2) ^ 2 - u1 * (2.0 * p1 - u1) * den
        If den > 0 AndAlso root >= 0 Then upper = (p1 * p2 + Math.Sqrt(root)) / den
    End Sub

    ''' <summary>Wilson score interval for x events out of n.</summary>
    Private Sub Wilson(ByVal x As Double, ByVal n As Double, ByVal z As Double, ByRef low As Double, ByRef high As Double)
        Dim p As Double = x / n
        Dim z2 As Double = z * z
        Dim centre As Double = (p + z2 / (2.0 * n)) / (1.0 + z2 / n)
        Dim half As Double = z * Math.Sqrt(p * (1.0 - p) / n + z2 / (4.0 * n * n)) / (1.0 + z2 / n)
        low = Math.Max(centre - half, 0.0)
        high = Math.Min(centre + half, 1.0)
    End Sub

#End Region

#Region "Odds ratio"

    ''' <summary>
    ''' Score interval for the odds ratio: the psi whose statistic (A - n1 p1~) / sqrt(V) lies
    ''' within +-z, where p1~ and p2~ are the maximum-likelihood proportions under odds ratio psi
    ''' and V = 1 / (1 / (n1 p1~ q1~) + 1 / (n2 p2~ q2~)) (Farrington-Manning; times N / (N - 1)
    ''' for Miettinen-Nurminen).
    ''' </summary>
    Private Sub OddsRatioScore(ByVal a As Double, ByVal b As Double, ByVal c As Double, ByVal d As Double, ByVal z As Double,
                               ByVal nurminen As Boolean, ByRef lower As Double, ByRef upper As Double, ByRef estimate As Double)
        If Not ValidTable(a, b, c, d) Then Return
        If a + c <= 0 OrElse b + d <= 0 Then Return
        If b * c > 0 Then estimate = a * d / (b * c)
        Dim n1 As Double = a + b, n2 As Double = c + d
        Dim f As Func(Of Double, Double) = Function(t As Double) OddsRatioScoreStatistic(a, n1, c, n2, Math.Exp(t), nurminen)
        lower = If(a * d > 0, Math.Exp(SolveDecreasing(f, z)), 0.0)
        upper = If(b * c > 0, Math.Exp(SolveDecreasing(f, -z)), NoValue)
    End Sub

    Private Function OddsRatioScoreStatistic(ByVal x1 As Double, ByVal n1 As Double, ByVal x2 As Double, ByVal n2 As Double, ByVal psi As Double, ByVal nurminen As Boolean) As Double
        Dim n As Double = n1 + n2
        Dim m1 As Double = x1 + x2
        Dim p2t As Double
        If Math.Abs(psi - 1.0) < 0.000000000001 Then
            p2t = m1 / n
        Else
            ' Root of n2 (psi - 1) p^2 + (n1 psi + n2 - m1 (psi - 1)) p - m1 = 0 in [0, 1], written
            ' as 2 m1 / (qb + sqrt(qb^2 + 4 qa m1)) when qb >= 0 so that neither form cancels.
            Dim qa As Double = n2 * (psi - 1.0)
            Dim qb As Double = n1 * psi + n2 - m1 * (psi - 1.0)
            Dim disc As Double = Math.Max(qb * qb + 4.0 * qa * m1, 0.0)
            If qb >= 0 Then
                p2t = 2.0 * m1 / (qb + Math.Sqrt(disc))
            Else
                p2t = (-qb + Math.Sqrt(disc)) / (2.0 * qa)
            End If
        End If
        Dim p1t As Double = p2t * psi / (1.0 + p2t * (psi - 1.0))
        Dim diff As Double = x1 - n1 * p1t
        Dim w1 As Double = n1 * p1t * (1.0 - p1t), w2 As Double = n2 * p2t * (1.0 - p2t)
        If w1 <= 0 OrElse w2 <= 0 Then Return If(diff > 0, Double.MaxValue, If(diff < 0, -Double.MaxValue, 0.0))
        Dim v As Double = 1.0 / (1.0 / w1 + 1.0 / w2)
        If nurminen Then v *= n / (n - 1.0)
        Return diff / Math.Sqrt(v)
    End Function

    ''' <summary>
    ''' Cornfield's approximate interval with continuity correction: the psi for which the
    ''' expected first cell A~ satisfies |A - A~| - 1/2 = z sqrt(1 / (1/A~ + 1/B~ + 1/C~ + 1/D~)).
    ''' </summary>
    Private Sub OddsRatioCornfield(ByVal a As Double, ByVal b As Double, ByVal c As Double, ByVal d As Double, ByVal z As Double,
                                   ByRef lower As Double, ByRef upper As Double, ByRef estimate As Double)
        If Not ValidTable(a, b, c, d) Then Return
        If a + c <= 0 OrElse b + d <= 0 Then Return
        If b * c > 0 Then estimate = a * d / (b * c)
        Dim n1 As Double = a + b, n2 As Double = c + d
        ' Lower limit: A~ below A with (A - A~ - 1/2)^2 = z^2 V; upper limit: A~ above A.
        Dim fLow As Func(Of Double, Double) = Function(t As Double) CornfieldStatistic(a, n1, c, n2, Math.Exp(t), -0.5)
        Dim fHigh As Func(Of Double, Double) = Function(t As Double) CornfieldStatistic(a, n1, c, n2, Math.Exp(t), 0.5)
        lower = If(a * d > 0, Math.Exp(SolveDecreasing(fLow, z)), 0.0)
        upper = If(b * c > 0, Math.Exp(SolveDecreasing(fHigh, -z)), NoValue)
        If lower <> NoValue AndAlso estimate <> NoValue AndAlso lower > estimate Then lower = NoValue
        If upper <> NoValue AndAlso estimate <> NoValue AndAlso upper < estimate Then upper = NoValue
    End Sub

    Private Function CornfieldStatistic(ByVal x1 As Double, ByVal n1 As Double, ByVal x2 As Double, ByVal n2 As Double, ByVal psi As Double, ByVal correction As Double) As Double
        Dim n As Double = n1 + n2
        Dim m1 As Double = x1 + x2
        ' Expected first cell under odds ratio psi with the margins fixed (root of the quadratic).
        Dim expected As Double
        If Math.Abs(psi - 1.0) < 0.000000000001 Then
            expected = n1 * m1 / n
        Else
            Dim qa As Double = 1.0 - psi
            Dim qb As Double = (n2 - m1) + psi * (n1 + m1)
            Dim qc As Double = -psi * n1 * m1
            Dim disc As Double = Math.Max(qb * qb - 4.0 * qa * qc, 0.0)
            Dim r1 As Double = (-qb + Math.Sqrt(disc)) / (2.0 * qa)
            Dim r2 As Double = (-qb - Math.Sqrt(disc)) / (2.0 * qa)
            Dim lowA As Double = Math.Max(0.0, m1 - n2), highA As Double = Math.Min(n1, m1)
            expected = If(r1 >= lowA - 0.000000001 AndAlso r1 <= highA + 0.000000001, r1, r2)
        End If
        Dim ea As Double = expected, eb As Double = n1 - expected, ec As Double = m1 - expected, ed As Double = n2 - m1 + expected
        Dim diff As Double = x1 - ea + correction
        If ea <= 0 OrElse eb <= 0 OrElse ec <= 0 OrElse ed <= 0 Then Return If(diff > 0, Double.MaxValue, If(diff < 0, -Double.MaxValue, 0.0))
        Dim v As Double = 1.0 / (1.0 / ea + 1.0 / eb + 1.0 / ec + 1.0 / ed)
        Return diff / Math.Sqrt(v)
    End Function

    ''' <summary>
    ''' Woolf logit interval log(AD/BC) +- z sqrt(1/A + 1/B + 1/C + 1/D); with add = 0.5 each
    ''' cell gets 0.5 first (Gart), which also covers zero cells.
    ''' </summary>
    Private Sub OddsRatioLogit(ByVal a As Double, ByVal b As Double, ByVal c As Double, ByVal d As Double, ByVal z As Double, ByVal add As Double,
                               ByRef lower As Double, ByRef upper As Double, ByRef estimate As Double, ByRef se As Double)
        If Not ValidTable(a, b, c, d) Then Return
        a += add : b += add : c += add : d += add
        If a <= 0 OrElse b <= 0 OrElse c <= 0 OrElse d <= 0 Then Return
        Dim logOdds As Double = Math.Log(a * d / (b * c))
        se = Math.Sqrt(1.0 / a + 1.0 / b + 1.0 / c + 1.0 / d)
        estimate = Math.Exp(logOdds)
        lower = Math.Exp(logOdds - z * se)
        upper = Math.Exp(logOdds + z * se)
    End Sub

    ''' <summary>Miettinen's test-based interval OR^(1 +- z / chi), chi from Pearson's chi-square.</summary>
    Private Sub OddsRatioTestBased(ByVal a As Double, ByVal b As Double, ByVal c As Double, ByVal d As Double, ByVal z As Double,
                                   ByRef lower As Double, ByRef upper As Double, ByRef estimate As Double)
        If Not ValidTable(a, b, c, d) Then Return
        If a <= 0 OrElse b <= 0 OrElse c <= 0 OrElse d <= 0 Then Return
        Dim n As Double = a + b + c + d
        Dim chiSquare As Double = n * (a * d - b * c) ^ 2 / ((a + b) * (c + d) * (a + c) * (b + d))
        estimate = a * d / (b * c)
        Dim chi As Double = Math.Sqrt(chiSquare)
        If chi <= 0 Then Return
        Dim e1 As Double = Math.Pow(estimate, 1.0 - z / chi)
        Dim e2 As Double = Math.Pow(estimate, 1.0 + z / chi)
        lower = Math.Min(e1, e2)
        upper = Math.Max(e1, e2)
    End Sub

    ''' <summary>
    ''' Exact conditional interval for the odds ratio from the noncentral hypergeometric
    ''' distribution of the first cell given the margins (Cornfield): the lower limit puts
    ''' P(X >= A) at alpha/2, the upper P(X &lt;= A) at alpha/2. midP counts half of P(X = A).
    ''' Estimate is the conditional maximum-likelihood odds ratio.
    ''' </summary>
    Private Sub OddsRatioExact(ByVal a As Double, ByVal b As Double, ByVal c As Double, ByVal d As Double, ByVal alpha As Double, ByVal midP As Boolean,
                               ByRef lower As Double, ByRef upper As Double, ByRef estimate As Double)
        If Not ValidTable(a, b, c, d) Then Return
        Dim x As Long = CLng(Math.Round(a))
        Dim n1 As Long = CLng(Math.Round(a + b)), n2 As Long = CLng(Math.Round(c + d)), m1 As Long = CLng(Math.Round(a + c))
        Dim lowX As Long = Math.Max(0, m1 - n2), highX As Long = Math.Min(n1, m1)
        If highX <= lowX Then Return
        ' Log of C(n1, k) C(n2, m1 - k) for the support.
        Dim count As Integer = CInt(highX - lowX)
        Dim logWeight(count) As Double
        For k As Long = lowX To highX
            logWeight(CInt(k - lowX)) = LogChoose(n1, k) + LogChoose(n2, m1 - k)
        Next
        Dim at As Integer = CInt(x - lowX)
        Dim upperTail As Func(Of Double, Double) =
            Function(t As Double) HypergeometricTail(logWeight, lowX, at, t, True, midP)
        Dim lowerTail As Func(Of Double, Double) =
            Function(t As Double) HypergeometricTail(logWeight, lowX, at, t, False, midP)
        ' P(X >= x) rises with log psi and P(X <= x) falls.
        lower = If(x > lowX, Math.Exp(SolveIncreasing(upperTail, alpha / 2.0)), 0.0)
        upper = If(x < highX, Math.Exp(SolveDecreasing(lowerTail, alpha / 2.0)), NoValue)
        ' Conditional MLE: the psi whose mean of X equals x.
        If x > lowX AndAlso x < highX Then
            Dim meanX As Func(Of Double, Double) = Function(t As Double) HypergeometricMean(logWeight, lowX, t)
            estimate = Math.Exp(SolveIncreasing(meanX, x))
        ElseIf x <= lowX Then
            estimate = 0.0
        End If
    End Sub

    Private Function HypergeometricTail(ByVal logWeight As Double(), ByVal lowX As Long, ByVal at As Integer, ByVal logPsi As Double,
                                        ByVal upperSide As Boolean, ByVal midP As Boolean) As Double
        Dim top As Double = Double.NegativeInfinity
        For i As Integer = 0 To logWeight.Length - 1
            top = Math.Max(top, logWeight(i) + (lowX + i) * logPsi)
        Next
        Dim total As Double = 0.0, tail As Double = 0.0
        For i As Integer = 0 To logWeight.Length - 1
            Dim w As Double = Math.Exp(logWeight(i) + (lowX + i) * logPsi - top)
            total += w
            If i = at Then
                tail += If(midP, 0.5 * w, w)
            ElseIf (upperSide AndAlso i > at) OrElse (Not upperSide AndAlso i < at) Then
                tail += w
            End If
        Next
        Return tail / total
    End Function

    Private Function HypergeometricMean(ByVal logWeight As Double(), ByVal lowX As Long, ByVal logPsi As Double) As Double
        Dim top As Double = Double.NegativeInfinity
        For i As Integer = 0 To logWeight.Length - 1
            top = Math.Max(top, logWeight(i) + (lowX + i) * logPsi)
        Next
        Dim total As Double = 0.0, sum As Double = 0.0
        For i As Integer = 0 To logWeight.Length - 1
            Dim w As Double = Math.Exp(logWeight(i) + (lowX + i) * logPsi - top)
            total += w
            sum += w * (lowX + i)
        Next
        Return sum / total
    End Function

#End Region

#Region "Shared helpers"

    ''' <summary>True when the four cells are finite, none negative and both groups non-empty.</summary>
    Private Function ValidTable(ByVal a As Double, ByVal b As Double, ByVal c As Double, ByVal d As Double) As Boolean
        For Each v As Double In New Double() {a, b, c, d}
            If Double.IsNaN(v) OrElse Double.IsInfinity(v) OrElse v < 0 Then Return False
        Next
        Return a + b > 0 AndAlso c + d > 0
    End Function

    ''' <summary>
    ''' The t in [-50, 50] where the decreasing function f reaches target (bisection on log
    ''' scale). Returns +-50 when the target lies outside f's range there.
    ''' </summary>
    Private Function SolveDecreasing(ByVal f As Func(Of Double, Double), ByVal target As Double) As Double
        Dim low As Double = -50.0, high As Double = 50.0
        If f(low) <= target Then Return low
        If f(high) >= target Then Return high
        For i As Integer = 1 To 200
            Dim mid As Double = 0.5 * (low + high)
            If f(mid) > target Then low = mid Else high = mid
            If high - low < 0.000000000001 Then Exit For
        Next
        Return 0.5 * (low + high)
    End Function

    Private Function SolveIncreasing(ByVal f As Func(Of Double, Double), ByVal target As Double) As Double
        Return SolveDecreasing(Function(t As Double) -f(t), -target)
    End Function

    ''' <summary>Clopper-Pearson limits for x events out of n at two-sided level alpha.</summary>
    Private Sub ClopperPearson(ByVal x As Long, ByVal n As Long, ByVal alpha As Double, ByRef low As Double, ByRef high As Double)
        ' low: P(X >= x | low) = alpha / 2; high: P(X <= x | high) = alpha / 2.
        low = 0.0
        high = 1.0
        If x > 0 Then low = SolveProportion(Function(p As Double) 1.0 - BinomialCdf(x - 1, n, p), alpha / 2.0, True)
        If x < n Then high = SolveProportion(Function(p As Double) BinomialCdf(x, n, p), alpha / 2.0, False)
    End Sub

    Private Function SolveProportion(ByVal f As Func(Of Double, Double), ByVal target As Double, ByVal increasing As Boolean) As Double
        Dim low As Double = 0.0, high As Double = 1.0
        For i As Integer = 1 To 200
            Dim mid As Double = 0.5 * (low + high)
            Dim above As Boolean = f(mid) > target
            If above = increasing Then high = mid Else low = mid
            If high - low < 0.000000000000001 Then Exit For
        Next
        Return 0.5 * (low + high)
    End Function

    ''' <summary>P(X &lt;= x) for X ~ Binomial(n, p), summed in logs.</summary>
    Private Function BinomialCdf(ByVal x As Long, ByVal n As Long, ByVal p As Double) As Double
        If x < 0 Then Return 0.0
        If x >= n Then Return 1.0
        If p <= 0 Then Return 1.0
        If p >= 1 Then Return 0.0
        Dim lp As Double = Math.Log(p), lq As Double = Math.Log(1.0 - p)
        Dim sum As Double = 0.0
        For k As Long = 0 To x
            sum += Math.Exp(LogChoose(n, k) + k * lp + (n - k) * lq)
        Next
        Return Math.Min(sum, 1.0)
    End Function

    Private Function LogChoose(ByVal n As Long, ByVal k As Long) As Double
        If k < 0 OrElse k > n Then Return Double.NegativeInfinity
        Return LogFactorial(n) - LogFactorial(k) - LogFactorial(n - k)
    End Function

    Private Function LogFactorial(ByVal n As Long) As Double
        If n < 2 Then Return 0.0
        If n < 256 Then
            Dim s As Double = 0.0
            For i As Long = 2 To n
                s += Math.Log(i)
            Next
            Return s
        End If
        ' Stirling series for log(n!).
        Dim x As Double = n + 1.0
        Return (x - 0.5) * Math.Log(x) - x + 0.5 * Math.Log(2.0 * Math.PI) + 1.0 / (12.0 * x) - 1.0 / (360.0 * x * x * x) + 1.0 / (1260.0 * x ^ 5)
    End Function

    ''' <summary>Standard normal distribution function.</summary>
    Private Function NormalCdf(ByVal x As Double) As Double
        Return 0.5 * Erfc(-x / Math.Sqrt(2.0))
    End Function

    ''' <summary>Complementary error function (Chebyshev fit, relative error below 1.2e-7).</summary>
    Private Function Erfc(ByVal x As Double) As Double
        Dim z As Double = Math.Abs(x)
        Dim t As Double = 1.0 / (1.0 + 0.5 * z)
        Dim r As Double = t * Math.Exp(-z * z - 1.26551223 + t * (1.00002368 + t * (0.37409196 + t * (0.09678418 +
                          t * (-0.18628806 + t * (0.27886807 + t * (-1.13520398 + t * (1.48851587 +
                          t * (-0.82215223 + t * 0.17087277)))))))))
        Return If(x >= 0, r, 2.0 - r)
    End Function

    ''' <summary>Standard normal quantile (Acklam's rational approximation, relative error below 1.2e-9).</summary>
    Private Function NormalQuantile(ByVal p As Double) As Double
        If p <= 0 Then Return Double.NegativeInfinity
        If p >= 1 Then Return Double.PositiveInfinity
        Dim a() As Double = {-39.696830286653757, 220.9460984245205, -275.92851044696869, 138.357751867269, -30.66479806614716, 2.5066282774592392}
        Dim b() As Double = {-54.476098798224058, 161.58583685804089, -155.69897985988661, 66.80131188771972, -13.280681552885721}
        Dim c() As Double = {-0.0077848940024302926, -0.32239645804113648, -2.4007582771618381, -2.5497325393437338, 4.3746641414649678, 2.9381639826987831}
        Dim d() As Double = {0.0077846957090414622, 0.32246712907003983, 2.445134137142996, 3.7544086619074162}
        Dim q, r, x As Double
        If p < 0.02425 Then
            q = Math.Sqrt(-2.0 * Math.Log(p))
            x = (((((c(0) * q + c(1)) * q + c(2)) * q + c(3)) * q + c(4)) * q + c(5)) / ((((d(0) * q + d(1)) * q + d(2)) * q + d(3)) * q + 1.0)
        ElseIf p <= 1.0 - 0.02425 Then
            q = p - 0.5
            r = q * q
            x = (((((a(0) * r + a(1)) * r + a(2)) * r + a(3)) * r + a(4)) * r + a(5)) * q / (((((b(0) * r + b(1)) * r + b(2)) * r + b(3)) * r + b(4)) * r + 1.0)
        Else
            q = Math.Sqrt(-2.0 * Math.Log(1.0 - p))
            x = -(((((c(0) * q + c(1)) * q + c(2)) * q + c(3)) * q + c(4)) * q + c(5)) / ((((d(0) * q + d(1)) * q + d(2)) * q + d(3)) * q + 1.0)
        End If
        Return x
    End Function

    ''' <summary>Member lookup: public or not, instance, names in any case (VB names are not case-sensitive).</summary>
    Private Const MemberFlags As Reflection.BindingFlags = Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or
                                                          Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase

    ''' <summary>Reads the first of names that Block has (a field or a property), else fallback.</summary>
    Private Function ReadMember(ByVal block As System.ValueType, ByVal fallback As Double, ParamArray names As String()) As Double
        Dim t As Type = block.GetType()
        For Each name As String In names
            Dim fi As Reflection.FieldInfo = t.GetField(name, MemberFlags)
            If fi IsNot Nothing Then Return Convert.ToDouble(fi.GetValue(block))
            Dim pi As Reflection.PropertyInfo = t.GetProperty(name, MemberFlags)
            If pi IsNot Nothing AndAlso pi.CanRead AndAlso pi.GetIndexParameters().Length = 0 Then Return Convert.ToDouble(pi.GetValue(block, Nothing))
        Next
        Return fallback
    End Function

    ''' <summary>Sets every one of names that Block has (a field or property) to value.</summary>
    Private Sub WriteMember(ByVal block As System.ValueType, ByVal value As Double, ParamArray names As String())
        Dim t As Type = block.GetType()
        For Each name As String In names
            Dim fi As Reflection.FieldInfo = t.GetField(name, MemberFlags)
            If fi IsNot Nothing Then
                fi.SetValue(block, Convert.ChangeType(value, fi.FieldType))
                Continue For
            End If
            Dim pi As Reflection.PropertyInfo = t.GetProperty(name, MemberFlags)
            If pi IsNot Nothing AndAlso pi.CanWrite AndAlso pi.GetIndexParameters().Length = 0 Then pi.SetValue(block, Convert.ChangeType(value, pi.PropertyType), Nothing)
        Next
    End Sub

    ''' <summary>
    ''' Sets the Lower, Upper, Value and SE members of every interval member of Block named in
    ''' names (a ConLimType or any record with those members).
    ''' </summary>
    Private Sub WriteLimits(ByVal block As System.ValueType, ByVal lower As Double, ByVal upper As Double, ByVal estimate As Double, ByVal se As Double,
                            ParamArray names As String())
        Dim t As Type = block.GetType()
        For Each name As String In names
            Dim fi As Reflection.FieldInfo = t.GetField(name, MemberFlags)
            Dim pi As Reflection.PropertyInfo = Nothing
            Dim limits As System.ValueType = Nothing
            If fi IsNot Nothing Then
                limits = TryCast(fi.GetValue(block), System.ValueType)
            Else
                pi = t.GetProperty(name, MemberFlags)
                If pi Is Nothing OrElse Not pi.CanRead OrElse Not pi.CanWrite OrElse pi.GetIndexParameters().Length > 0 Then Continue For
                limits = TryCast(pi.GetValue(block, Nothing), System.ValueType)
            End If
            ' Only interval records that are structures (such as ConLimType) are filled.
            If limits Is Nothing Then Continue For
            WriteMember(limits, lower, "Lower")
            WriteMember(limits, upper, "Upper")
            WriteMember(limits, estimate, "Value")
            WriteMember(limits, se, "SE")
            If fi IsNot Nothing Then fi.SetValue(block, limits) Else pi.SetValue(block, limits, Nothing)
        Next
    End Sub

#End Region

End Module
