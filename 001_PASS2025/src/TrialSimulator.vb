''' <summary>
''' Runs a Monte Carlo study of contrast tests across groups and turns the tallies into estimated
''' alpha, beta and power. PrepareGroupStats must run first. From one column of OutRand it sets the
''' group sizes and the largest size, computes the critical quantile through ComputeTailArea and the
''' weighted group means, and it can fill master sample arrays. RunSimulation then draws or
''' resamples both sets of group data for each replication and passes each set to TabulateCounts,
''' which adds to per-contrast and family tallies; at the end it divides those tallies into
''' proportions. SolveSampleSize stands apart: it steps a sample size upward until two bound checks
''' pass or an iteration limit is reached.
''' </summary>
Module TrialSimulator
    ''' <summary>
    ''' Value type: assigning a SimResult copies every field, so changes made to the copy do not
    ''' reach the source.
    ''' </summary>
    Public Structure SimResult
        Dim Alpha As System.Double
        Dim StepNumber As Integer
        Dim LowerBound As Double
        Dim UpperBound As Double
        Dim Sigma As Double
        Dim Mean As Double
        Dim Median As Double
        Dim Residual As Double
        Dim D1 As System.Double
        Dim D0 As System.Double
        Dim Rank As Integer
        Dim GroupIndex As Integer
        Dim Iterations As Integer
        Dim N As Double
        Dim StepSize As Integer
        Dim PreviousD0 As Double
        Dim StdError As Double
        Dim Intercept As Double
        Dim Slope As Double
        Dim DistanceN As Double
        Dim Statistic As Double
        Dim PValue As Double
        Dim PowerBelow As Double
        Dim Weight As Double
        Dim Estimate As Double
        Dim Bias As Double
        Dim Status As Integer
        Dim Power As Double
        Dim Variance As Double
        Dim BetaValue As Double
        Dim Delta As Double
        Dim ConfidenceLow As Double
        Dim ConfidenceHigh As Double
        Dim Ratio As Double
        Dim Scale As Double
        Dim Shift As Double
        Dim Offset As Double
        Dim Numerator As Double
        Dim Denominator As Double
        Dim CountA As Integer
        Dim CountB As Integer
        Dim Minimum As Double
        Dim Maximum As Double
    End Structure
    ''' <summary>
    ''' Assigning a ReportSettings copies its scalar and string fields, but ColumnWidths and Lines
    ''' are arrays, so the copy and the source share the same array objects until one of them is
    ''' ReDim'd.
    ''' </summary>
    Public Structure ReportSettings
        Dim Title As String
        Dim Width As Integer
        Dim Height As Integer
        Dim Caption As String
        Dim ChartOptions As PassStructures.PassChartType
        Dim Columns As Integer
        Dim Label As String
        Dim Rows As Integer
        Dim MarginLeft As Integer
        Dim MarginTop As Integer
        Dim MarginRight As Integer
        Dim MarginBottom As Integer
        Dim LineStyle As Integer
        Dim LineWidth As Integer
        Dim Precision As Integer
        Dim Footer As String
        Dim PageNumber As Integer
        Dim ColumnWidths() As Integer
        Dim RowHeight As Integer
        Dim Spacing As Integer
        Dim Subtitle As String
        Dim Depth As Integer
        Dim Layer As Integer
        Dim XAxisName As String
        Dim YAxisName As String
        Dim ZAxisName As String
        Dim Dropout As ArrayHelpers.DropoutType
        Dim Description As String
        Dim Notes As String
        Dim Version As Integer
        Dim PlotOptions As PassStructures.PassPlotType
        Dim Sequence As Integer
        Dim Lines() As String
        Dim Header As String
        Dim Body As String
        Dim Summary As String
        Dim Signature As String
        Dim Priority As Integer
        Dim Alignment As Integer
        Dim LabelMode As Integer
        Dim Border As Integer
        Dim Shading As Integer
        Dim Indent As Integer
        Dim Opacity As Integer
        Dim Extra As Integer
        ''' <summary>
        ''' 1 asks for the short report: the power footer then carries only its first note.
        ''' </summary>
        Dim Compact As Integer
    End Structure
    ''' <summary>
    ''' Searches upward from a scaled starting estimate for an N that passes both checks in the
    ''' loop, and returns its results through the ByRef arguments. When a1 and a2 fail the validity
    ''' test, nothing is assigned, so every ByRef argument keeps the value the caller passed in.
    ''' </summary>
    Private Sub SolveSampleSize(ByRef a1 As Double, ByRef a2 As Double, ByRef ES As Double, ByRef NS As Double, ByRef MaxIteration As Double, ByRef N As Double, ByRef Accuracy As Double, ByRef Zeta As Double, ByRef Bound As Double, ByRef ff As PASS_2025.PanelFrm)
        'Purpose: Iteratively re-solve until a solution is found
        Dim PowerLast, PowerNew, XNew, Beta As Double
        Dim Series As PowerTypes.PassProp1Type
        Dim TotalN As Double
        Dim StartN As Double
        Dim Iteration As Integer
        Dim Invalid As Integer
        Dim Found As Integer
        ' Series is configured once before the search; PopN stays 0.0 and reaches
        ' BinomialOrHypergeometricCdf at the end.
        Series.AltHypo = PASS_2025.Enums._AltHypo.OneSided
        Series.PopN = 0.0#
        ' Both values must lie strictly between 0 and 1 and must differ; for example a1 = a2 =
        ' 0.3, or a1 = 1.0, sets Invalid and skips the whole search.
        If a1 <> a2 And a1 > 0.0# And a2 > 0.0# And a2 < 1.0# And a1 < 1.0# Then
            Invalid = 0
        Else
            Invalid = 1
        End If
        If Invalid = 0 Then
            ' TotalN receives the starting estimate from ComputeStandardizedStatistic and is
            ' capped at GlobalState.MaxSampleSize before use.
            EquivalencePowerCalculator.ComputeStandardizedStatistic(TotalN, a1, a2, ES, NS, 1, 0.0#)
            If TotalN > GlobalState.MaxSampleSize Then TotalN = GlobalState.MaxSampleSize
            ' The scaled estimate is truncated, reduced by one and floored at 1; if the product is
            ' 0.4, Int gives 0, minus 1 gives -1, and StartN becomes 1.
            StartN = Int(ConstantTable2.DoubleConstant(83) * TotalN) - 1.0#
            If StartN < 1.0# Then StartN = 1.0#
            Iteration = 0
            ' N starts one below StartN because the loop increments before testing, so StartN
            ' itself is the first size tried.
            N = StartN - 1.0#
            Found = 0
            Do
                Iteration = Iteration + 1
                N = N + 1.0#
                ' Every IntConstant(158) iterations the current N is appended to RichTextBox_Notes
                ' and highlighted as progress.
                If Iteration Mod ConstantTable2.IntConstant(158) = 0 Then
                    With ff
                        RichTextFormatter.InsertTaggedText(.RichTextBox_Notes, vbCrLf & "Next Sample Size = " & CStr(N))
                    End With
                    WindowHelpers.HighlightSelectionRed()
                End If
                PowerCalculator10.ComputeIntervalBound(ES, Beta, N, a1, Accuracy, XNew, PowerNew, Series)
                ' The second computation runs only when Beta minus ES does not exceed
                ' GlobalState.BetaTolerance; the search stops only when that holds and Bound is
                ' also no larger than NS.
                If Not (Beta - ES > GlobalState.BetaTolerance) Then
                    PowerCalculator10.ComputeConfidenceBounds(a1, a2, N, Accuracy, XNew, PowerNew, Bound, PowerLast, Series)
                    If Not (Bound - NS > 0.0#) Then
                        Found = 1
                    End If
                End If
            Loop While Iteration < MaxIteration And Found = 0
            ' Do ... Loop While tests at least one size even when MaxIteration is 1 or less. When
            ' no size is found, N, Accuracy, Bound and Zeta all become 999 and the CDF step below
            ' is skipped.
            If Found = 0 Then
                N = 999.0#
                Accuracy = 999.0#
                Bound = 999.0#
                Zeta = 999.0#
                Exit Sub
            End If
            ' Zeta is the upper tail: one minus the CDF at Accuracy for the final N and a1.
            Zeta = 1.0# - Interpolation.BinomialOrHypergeometricCdf(Accuracy, N, a1, Series.PopN)
        End If
    End Sub
    ''' <summary>
    ''' Writes only Q(0), the critical value, and returns the adjusted level in AlphaAdj; entries of
    ''' Q above 0 are left unchanged. Df is the total of N(1..K) minus K: N = 10, 12, 8 with K = 3
    ''' gives 9 + 11 + 7 = 27.
    ''' </summary>
    Public Sub ComputeTailArea(ByRef Alpha As Double, ByRef AlphaAdj As Double, ByRef K As Integer, ByRef NumContrasts As Integer, ByRef N() As Double, ByRef Q() As Double)
        'Purpose: Compute Q's
        Dim I, Last As Integer
        Dim Df As Double
        Dim P As Double

        Df = 0.0#
        Last = K
        For I = 1 To Last
            Df = Df + N(I) - 1.0#
        Next I
        ' The level is divided by the number of contrasts and by a table constant.
        ' PrepareGroupStats passes ss.Alpha1 here, and TabulateCounts later uses it for its
        ' one-sided quantile.
        AlphaAdj = Alpha / NumContrasts / ConstantTable2.DoubleConstant(8)
        If Df > 0.0# Then
            P = 1.0# - AlphaAdj
            ' Math.Abs makes Q(0) a positive magnitude whatever the sign of the quantile, matching
            ' the absolute statistics that TabulateCounts compares against it.
            Q(0) = Math.Abs(ApproximationMath.StudentTQuantile(P, Df))
        Else
            P = 1.0# - AlphaAdj
            ' Without positive degrees of freedom, the quantile comes from StandardNormalQuantile, which
            ' takes no Df.
            Q(0) = Math.Abs(ApproximationMath.StandardNormalQuantile(P))
        End If
    End Sub
    Public Sub TabulateCounts(ByRef Alpha As Double, ByRef Alpha1 As Double, ByRef TestActive() As Integer, ByRef C As AdjustmentModels.ContrastSpec, ByRef XI(,) As Double, ByRef N() As Double, ByRef Q() As Double, ByRef Status() As Integer, ByRef Sim() As PowerTypes.MCSimDetailTypec)
        'Purpose: Do data analysis
        Dim I1, I2 As Integer
        Dim Ssq, Anova As Double
        Dim NI, YBar(), SumSq() As Double
        Dim YIS() As Integer
        Dim NITemp, PETemp, PExact As Double
        Dim QA(,), C1(,) As Integer
        Dim I, J, K As Integer
        Dim Temp, PTemp As Double
        Dim IJF As Integer

        ReDim YBar(C.NumGroups) '(K)
        ReDim YIS(C.NumGroups) '(K)
        ReDim SumSq(C.NumGroups) '(K)
        For I = 1 To C.NumGroups
            ' CShort rounds N(I) to the nearest integer and throws OverflowException above 32767.
            ' YIS(0) gathers the total count, starting from the zero that ReDim gives.
            YIS(I) = CShort(N(I))
            YIS(0) = YIS(0) + YIS(I)
            IJF = YIS(I)
            For J = 1 To IJF
                YBar(I) = YBar(I) + XI(I, J)
            Next J
        Next I

        For I = 1 To C.NumGroups
            ' Sizes from PrepareGroupStats are at least 1, so on that path the divisor is never
            ' zero.
            YBar(I) = YBar(I) / N(I)
        Next I

        Ssq = 0.0#
        For I = 1 To C.NumGroups
            IJF = YIS(I)
            For J = 1 To IJF
                Temp = XI(I, J) - YBar(I)
                Temp = Temp * Temp
                Ssq = Ssq + Temp
                SumSq(I) = SumSq(I) + Temp
            Next J
            ' With N(I) above 1, SumSq(I) becomes the group's sample variance with divisor n - 1.
            ' A one-value group keeps 0, since its single deviation from its own mean is 0.
            If N(I) > 1.0# Then SumSq(I) = SumSq(I) / (N(I) - 1.0#)
        Next I

        ' Pooled variance uses divisor total minus groups. If every group has one value, this is
        ' 0/0, which gives NaN in Double arithmetic; NaN > 0 is False, so every two-sided contrast
        ' is then marked -1.
        NI = Ssq / (YIS(0) - C.NumGroups) 'Pooled sample variance
        ' QA(J, I) codes the decision: 0 (the ReDim default) means not rejected, 1 rejected and -1
        ' not testable. Entries of -1 are left out of the 2x2 counts below.
        ReDim QA(1, C.NumContrasts)
        If TestActive(0) <> 0 Then
            '2-Sided test
            J = 0
            For I = 1 To C.NumContrasts
                If NI > 0.0# Then
                    ' For test 0, NCount rises whenever the pooled variance is positive, even if
                    ' the contrast's own standard error later turns out to be zero.
                    Sim(J).NCount(I) = Sim(J).NCount(I) + 1
                    Anova = 0.0#
                    PExact = 0.0#
                    For K = 1 To C.NumGroups
                        Anova = Anova + YBar(K) * C.C(I, K)
                        If N(K) > 0.0# Then
                            PExact = PExact + C.C(I, K) / N(K) * C.C(I, K)
                        End If
                    Next K
                    ' The statistic is the sum of c times group mean, divided by sqrt(NI times the
                    ' sum of c squared over n). Example: two groups of 10, contrast (1, -1), NI =
                    ' 4 gives a denominator of sqrt(0.8), about 0.894, so a mean difference of 2
                    ' gives about 2.24, which is then compared with Q(0).
                    PExact = Math.Sqrt(Math.Abs(PExact * NI))
                    If PExact > 0.0# Then
                        ' Q(J) here is Q(0), since J = 0; a value at or below it counts as not
                        ' rejected in PCount.
                        If Math.Abs(Anova / PExact) <= Q(J) Then
                            Sim(J).PCount(I) = Sim(J).PCount(I) + 1
                        Else
                            QA(J, I) = 1
                        End If
                    Else
                        QA(J, I) = -1
                    End If
                Else
                    QA(J, I) = -1
                End If
            Next I

        End If
        If TestActive(1) <> 0 Then
            '1-Sided test
            J = 1
            For I = 1 To C.NumContrasts
                NITemp = 0.0#
                PETemp = 0.0#
                PTemp = 0.0#
                ' PETemp sums c squared times s squared over n for groups with more than one
                ' value, and PTemp sums those terms squared over n - 1, so PETemp squared over
                ' PTemp is the Welch–Satterthwaite df.
                For K = 1 To C.NumGroups
                    NITemp = NITemp + YBar(K) * C.C(I, K)
                    If N(K) > 1.0# Then
                        Temp = C.C(I, K) * C.C(I, K) * SumSq(K) / N(K)
                        PETemp = PETemp + Temp
                        PTemp = PTemp + Temp * Temp / (N(K) - 1.0#)
                    End If
                Next K
                If PTemp > 0.0# Then
                    PExact = PETemp / PTemp * PETemp
                Else
                    ' When PTemp is not positive, df falls back to the absolute value of N(0)
                    ' minus the number of groups, e.g. a total of 30 over 3 groups gives 27. Every
                    ' variance term is then zero, so PETemp is too, and the contrast still ends as
                    ' -1.
                    PExact = Math.Abs(N(0) - C.NumGroups) 'Df
                End If
                ' Unlike test 0, NCount rises here for every contrast, testable or not.
                Sim(J).NCount(I) = Sim(J).NCount(I) + 1
                If PExact > 0.0# Then
                    Temp = 1.0# - Alpha1
                    Temp = Math.Abs(ApproximationMath.StudentTQuantile(Temp, PExact))
                    PETemp = Math.Sqrt(Math.Abs(PETemp))
                    If PETemp > 0.0# Then
                        ' The absolute ratio is compared, so a value beyond the quantile in either
                        ' direction counts as a rejection.
                        If Math.Abs(NITemp / PETemp) <= Temp Then
                            Sim(J).PCount(I) = Sim(J).PCount(I) + 1
                        Else
                            QA(J, I) = 1
                        End If
                    Else
                        QA(J, I) = -1
                    End If
                Else
                    QA(J, I) = -1
                End If
            Next I
        End If
        ' For each active test, C1(truth, decision) takes truth from Status, which must be 0 or 1
        ' to stay in range, and decision from QA. Pairs(0) counts data sets with at least one true
        ' contrast rejected, Pairs(1) those with no true contrast left unrejected, Pairs(2) those
        ' with any rejection, and Pairs(3) every data set, the denominator used in RunSimulation.
        For J = 0 To 1 'Start process of computing pass results
            If TestActive(J) <> 0 Then
                ' A fresh ReDim zeroes C1 for each test, so counts from test 0 do not carry into
                ' test 1.
                ReDim C1(1, 1)
                For I = 1 To C.NumContrasts
                    I1 = Status(I)
                    I2 = QA(J, I)
                    If I2 >= 0 Then C1(I1, I2) = C1(I1, I2) + 1
                Next I

                Sim(J).Cnt(0, 0) = Sim(J).Cnt(0, 0) + C1(0, 0)
                Sim(J).Cnt(1, 1) = Sim(J).Cnt(1, 1) + C1(1, 1)
                Sim(J).Cnt(0, 1) = Sim(J).Cnt(0, 1) + C1(0, 1)
                Sim(J).Cnt(1, 0) = Sim(J).Cnt(1, 0) + C1(1, 0)
                If C1(1, 1) > 0 Then Sim(J).Pairs(0) = Sim(J).Pairs(0) + 1
                If C1(1, 0) = 0 Then
                    Sim(J).Pairs(1) = Sim(J).Pairs(1) + 1
                End If
                If C1(0, 1) > 0 Or C1(1, 1) > 0 Then Sim(J).Pairs(2) = Sim(J).Pairs(2) + 1

                Sim(J).Pairs(3) = Sim(J).Pairs(3) + 1
            End If
        Next J
    End Sub
    ''' <summary>
    ''' Runs the replications and converts the tallies to proportions. PrepareGroupStats must
    ''' already have set WW.Sizes, WW.MaxN and WW.Quantiles, and filled the master arrays when
    ''' NMaster is nonzero. Truth labels come from the MnY2Data means. Samples drawn from MnY2Data
    ''' feed the power tallies, and those from MnY1Data feed the alpha tallies. The results land in
    ''' AlphaTrial, BetaTrial and PowerTrial, with 999 marking values that could not be estimated.
    ''' </summary>
    Public Sub RunSimulation(ByRef MnY1Out(,) As Double, ByRef MnY2Out(,) As Double, ByRef WW As SimulationMath.PASSM1SimTypec, ByRef ss As PowerTypes.Pass1WaySimType, ByRef MnY1Data() As SimulationMath.SimDataType, ByRef MnY2Data() As SimulationMath.SimDataType, ByRef ff As PASS_2025.PanelFrm)
        'Purpose: Discover relative frequencies
        Dim WorkArray() As Double
        ReDim WW.Hold.Sim.Al(ss.NumTests - 1)
        ReDim WW.Hold.Sim.Pwr(ss.NumTests - 1)
        Dim I As Integer
        Dim IJ As Integer
        Dim MCS As Integer
        Dim Temp As Double
        Dim Temp1, Temp2 As Double
        Dim I1 As Integer
        Dim I2 As Integer
        Dim I3 As Integer
        Dim I0 As Integer
        Dim K As Integer
        Dim MCN As Integer
        Dim CT1 As Integer
        Dim Deets As String
        For I0 = 0 To ss.NumTests - 1
            ' Every test slot gets a 2x2 Cnt, four Pairs counters and PCount and NCount indexed
            ' 1..NumContrasts, because TabulateCounts indexes them without resizing; any active
            ' test J must therefore be below NumTests.
            ReDim WW.Hold.Sim.Al(I0).Cnt(1, 1)
            ReDim WW.Hold.Sim.Al(I0).Pairs(3)
            ReDim WW.Hold.Sim.Al(I0).PCount(ss.Con.NumContrasts)
            ReDim WW.Hold.Sim.Al(I0).NCount(ss.Con.NumContrasts)
            ReDim WW.Hold.Sim.Pwr(I0).Cnt(1, 1)
            ReDim WW.Hold.Sim.Pwr(I0).Pairs(3)
            ReDim WW.Hold.Sim.Pwr(I0).PCount(ss.Con.NumContrasts)
            ReDim WW.Hold.Sim.Pwr(I0).NCount(ss.Con.NumContrasts)
        Next I0
        ' The first index is the test, 0 or 1, so the loops over IJ below require NumTests of at
        ' most 2. Column 0 holds the family rate, columns 1..NumContrasts the per-contrast rates,
        ' and column NumContrasts + 1 the all-true-detected rate.
        ReDim WW.Hold.AlphaTrial(1, ss.Con.NumContrasts + 1)
        ReDim WW.Hold.BetaTrial(1, ss.Con.NumContrasts + 1)
        ReDim WW.Hold.PowerTrial(1, ss.Con.NumContrasts + 1)
        ReDim WW.Hold.Status(ss.Con.NumContrasts)
        MnY1Data(1).MinDiff = ss.MinDiff
        ' Status(I) is 1 when the contrast of MnY2Data means exceeds MinDiff and otherwise keeps
        ' its ReDim zero; means 5 and 3 with contrast (1, -1) give 2, which yields 1 when MinDiff
        ' is 1.
        For I = 1 To ss.Con.NumContrasts
            Temp = 0.0#
            For K = 1 To ss.NGroups
                Temp = Temp + MnY2Data(K).Mean * ss.Con.C(I, K)
            Next K
            If Temp > ss.MinDiff Then WW.Hold.Status(I) = 1
        Next I
        MnY1Data(1).NCnt = 0
        ' An MCS of 0 selects fresh draws in each replication; any other value selects resampling
        ' from MnY1Out and MnY2Out.
        MCS = MnY1Data(1).NMaster
        ' Rows are sized by the largest group so every group fits; TabulateCounts reads only the
        ' first Sizes(I) entries of each row.
        Dim WorkMnY1(ss.NGroups, CInt(WW.MaxN)), WorkMnY2(ss.NGroups, CInt(WW.MaxN)) As Double
        ' The T totals run across all replications, so they are cleared once here rather than in
        ' each replication.
        For I = 1 To ss.NGroups
            With MnY1Data(I)
                .MeanT = 0.0#
                .SumT = 0.0#
                .CntT = 0.0#
                .SumSquaresT = 0.0#
            End With
            With MnY2Data(I)
                .MeanT = 0.0#
                .SumT = 0.0#
                .CntT = 0.0#
                .SumSquaresT = 0.0#
            End With
        Next I
        For MCN = 1 To MnY1Data(1).SampleCount
            ' Every IntConstant(65) replications, a progress note with the replication number, the
            ' replication count and each group size is appended.
            If MCN Mod ConstantTable2.IntConstant(65) = 0 Then
                Deets = ""
                For I = 1 To ss.NGroups
                    Deets = Deets & vbCrLf & "XI(" & CStr(I) & ")=" & CStr(WW.Sizes(I))
                Next I
                With ff
                    RichTextFormatter.InsertTaggedText(.RichTextBox_Notes, vbCrLf & "MCN = " & CStr(MCN) & vbCrLf & "N = " & CStr(MnY1Data(1).SampleCount) & vbCrLf & Deets)
                End With
                WindowHelpers.HighlightSelectionRed()
            End If
            If MCS = 0 Then
                For I = 1 To ss.NGroups
                    I2 = CInt(WW.Sizes(I))
                    DistributionSampling.GenerateSamples(I2, MnY1Data(I), WorkArray)
                    With MnY1Data(I)
                        ' MeanData and SDData hold the sum and the sum of squares of the current
                        ' sample; the division by the size happens further down.
                        .MeanData = 0.0#
                        .SDData = 0.0#
                        For I1 = 1 To I2
                            Temp1 = WorkArray(I1)
                            WorkMnY1(I, I1) = Temp1
                            .MeanData = .MeanData + Temp1
                            .SDData = .SDData + Temp1 * Temp1
                        Next I1
                    End With
                    DistributionSampling.GenerateSamples(I2, MnY2Data(I), WorkArray)
                    With MnY2Data(I)
                        .MeanData = 0.0#
                        .SDData = 0.0#
                        For I1 = 1 To I2
                            Temp1 = WorkArray(I1)
                            WorkMnY2(I, I1) = Temp1
                            .MeanData = .MeanData + Temp1
                            .SDData = .SDData + Temp1 * Temp1
                        Next I1
                    End With
                Next I
            Else
                For I = 1 To ss.NGroups
                    I2 = CInt(WW.Sizes(I))
                    With MnY1Data(I)
                        .MeanData = 0.0#
                        .SDData = 0.0#
                        For I1 = 1 To I2
                            ' Each value comes from an independent draw of a master index, so the
                            ' same master value can appear more than once in one sample.
                            I3 = PseudoRandom.NextIntInRange(1, MCS)
                            Temp1 = MnY1Out(I, I3)
                            WorkMnY1(I, I1) = Temp1
                            .MeanData = .MeanData + Temp1
                            .SDData = .SDData + Temp1 * Temp1
                        Next I1
                    End With
                    With MnY2Data(I)
                        .MeanData = 0.0#
                        .SDData = 0.0#
                        For I1 = 1 To I2
                            I3 = PseudoRandom.NextIntInRange(1, MCS)
                            Temp1 = MnY2Out(I, I3)
                            WorkMnY2(I, I1) = Temp1
                            .MeanData = .MeanData + Temp1
                            .SDData = .SDData + Temp1 * Temp1
                        Next I1
                    End With
                Next I
            End If
            ' MeanT gathers each replication's sample mean and is averaged after the loop; SumT,
            ' CntT and SumSquaresT are raw totals over all draws.
            For I = 1 To ss.NGroups
                With MnY1Data(I)
                    .SumT = .SumT + .MeanData
                    .CntT = .CntT + WW.Sizes(I)
                    .SumSquaresT = .SumSquaresT + .SDData
                    Temp2 = .MeanData / WW.Sizes(I)
                    .MeanT = .MeanT + Temp2
                End With
                With MnY2Data(I)
                    .SumT = .SumT + .MeanData
                    .CntT = .CntT + WW.Sizes(I)
                    .SumSquaresT = .SumSquaresT + .SDData
                    Temp2 = .MeanData / WW.Sizes(I)
                    .MeanT = .MeanT + Temp2
                End With
            Next I
            MnY1Data(1).NCnt = MnY1Data(1).NCnt + 1
            ' Both calls share Status, so alpha tallies from MnY1 samples are split by truth
            ' labels taken from MnY2 means.
            TabulateCounts(ss.Alpha, ss.Alpha1, ss.TestActive, ss.Con, WorkMnY2, WW.Sizes, WW.Quantiles, WW.Hold.Status, WW.Hold.Sim.Pwr)
            TabulateCounts(ss.Alpha, ss.Alpha1, ss.TestActive, ss.Con, WorkMnY1, WW.Sizes, WW.Quantiles, WW.Hold.Status, WW.Hold.Sim.Al)

        Next MCN
        ' If no replication ran (SampleCount below 1), every trial value becomes 999 and the
        ' per-group averages are not taken.
        If MnY1Data(1).NCnt <= 0 Then
            For IJ = 0 To ss.NumTests - 1
                For I = 1 To ss.Con.NumContrasts + 1
                    WW.Hold.BetaTrial(IJ, I) = 999.0#
                    WW.Hold.PowerTrial(IJ, I) = 999.0#
                    WW.Hold.AlphaTrial(IJ, I) = 999.0#
                Next I
            Next IJ
            Exit Sub
        End If
        ' The replication count is copied to entry 0 and to every group before MeanT is turned
        ' from a sum into an average.
        MnY1Data(0).NCnt = MnY1Data(1).NCnt
        CT1 = MnY1Data(1).NCnt
        For I = 1 To ss.NGroups
            MnY1Data(I).NCnt = CT1
            MnY2Data(I).NCnt = CT1
            MnY1Data(I).MeanT = MnY1Data(I).MeanT / CT1
            MnY2Data(I).MeanT = MnY2Data(I).MeanT / CT1
        Next I
        SimulationHelpers.ComputeSigmaStats(ss.NGroups, MnY1Data)
        SimulationHelpers.ComputeSigmaStats(ss.NGroups, MnY2Data)
        For IJ = 0 To ss.NumTests - 1
            If ss.TestActive(IJ) <> 0 Then
                For I = 1 To ss.Con.NumContrasts
                    If WW.Hold.Sim.Pwr(IJ).NCount(I) > 0 Then
                        ' BetaTrial is the share not rejected among counted data sets; for
                        ' example, 30 of 200 gives beta 0.15 and power 0.85. A contrast that was
                        ' never counted gets 999.
                        WW.Hold.BetaTrial(IJ, I) = WW.Hold.Sim.Pwr(IJ).PCount(I) / WW.Hold.Sim.Pwr(IJ).NCount(I)
                        WW.Hold.PowerTrial(IJ, I) = 1.0# - WW.Hold.BetaTrial(IJ, I)
                    Else
                        WW.Hold.BetaTrial(IJ, I) = 999.0#
                        WW.Hold.PowerTrial(IJ, I) = 999.0#
                    End If
                Next I
                ' Pairs(3) rises on every call with this test active, and TestActive is the same
                ' in every call, so here it equals NCnt, which is positive.
                WW.Hold.PowerTrial(IJ, 0) = WW.Hold.Sim.Pwr(IJ).Pairs(0) / WW.Hold.Sim.Pwr(IJ).Pairs(3)
                WW.Hold.PowerTrial(IJ, ss.Con.NumContrasts + 1) = WW.Hold.Sim.Pwr(IJ).Pairs(1) / WW.Hold.Sim.Pwr(IJ).Pairs(3)
                WW.Hold.BetaTrial(IJ, 0) = 1.0# - WW.Hold.PowerTrial(IJ, 0)
                WW.Hold.BetaTrial(IJ, ss.Con.NumContrasts + 1) = 1.0# - WW.Hold.PowerTrial(IJ, ss.Con.NumContrasts + 1)
            End If
        Next IJ
        For IJ = 0 To ss.NumTests - 1
            If ss.TestActive(IJ) <> 0 Then
                For I = 1 To ss.Con.NumContrasts
                    If WW.Hold.Sim.Al(IJ).NCount(I) > 0 Then
                        ' Alpha is the rejection share among counted MnY1 data sets;
                        ' AlphaTrial(IJ, 0) is the share of data sets with any rejection at all.
                        WW.Hold.AlphaTrial(IJ, I) = 1.0# - WW.Hold.Sim.Al(IJ).PCount(I) / WW.Hold.Sim.Al(IJ).NCount(I)
                    Else
                        WW.Hold.AlphaTrial(IJ, I) = 999.0#
                    End If
                Next I
                WW.Hold.AlphaTrial(IJ, 0) = WW.Hold.Sim.Al(IJ).Pairs(2) / WW.Hold.Sim.Al(IJ).Pairs(3)
            End If
        Next IJ
    End Sub
    ''' <summary>
    ''' Sets up one design from column K0 of OutRand. Row 4 gives alpha and row 5 power; rows 1 to
    ''' 3, row 8 and two table-indexed rows feed the parameters flagged in PUsed; row 6 scales each
    ''' ratio Ri into a group size. It then computes the critical value and the weighted means. When
    ''' NMaster is positive, it also fills the master samples that RunSimulation resamples. I1 and
    ''' I2 are only set to zero.
    ''' </summary>
    Public Sub PrepareGroupStats(ByRef MnY1Out(,) As Double, ByRef MnY2Out(,) As Double, ByRef I1 As Integer, ByRef I2 As Integer, ByRef K0 As Integer, ByRef WW As SimulationMath.PASSM1SimTypec, ByRef OutRand(,) As Double, ByRef ss As PowerTypes.Pass1WaySimType, ByRef XI1Data() As SimulationMath.SimDataType, ByRef XI2Data() As SimulationMath.SimDataType, ByRef ff As PASS_2025.PanelFrm)
        Dim I As Integer
        Dim IJ As Integer
        Dim NumMaster As Integer
        Dim WorkArray() As Double

        I1 = 0
        I2 = 0
        ReDim WW.X(XI1Data(1).Parameters.LenParms)
        ReDim WW.Means0(ss.NGroups)
        ReDim WW.Means1(ss.NGroups)
        ReDim WW.Sizes(ss.NGroups)
        WW.Alpha = OutRand(4, K0)
        ss.Alpha = WW.Alpha
        WW.Power = OutRand(5, K0)
        WW.Beta = 1.0# - OutRand(5, K0)
        If ss.PUsed(1) = 1 Then WW.X(1) = OutRand(1, K0)
        If ss.PUsed(2) = 1 Then WW.X(2) = OutRand(2, K0)
        If ss.PUsed(3) = 1 Then WW.X(3) = OutRand(3, K0)
        If ss.PUsed(4) = 1 Then WW.X(4) = OutRand(ConstantTable2.IntConstant(6), K0)
        If ss.PUsed(5) = 1 Then WW.X(5) = OutRand(8, K0)
        If ss.PUsed(6) = 1 Then WW.X(6) = OutRand(ConstantTable2.IntConstant(25), K0)
        WW.MaxN = 0.0#
        For I = 1 To ss.NGroups
            ' Int rounds toward negative infinity, so negating before Int and then taking Abs
            ' gives the ceiling: 1.25 times 10 = 12.5 becomes -13 and then 13. Sizes under 1 are
            ' raised to 1, Sizes(0) gathers the total and MaxN the largest size.
            WW.Sizes(I) = Math.Abs(Int(-OutRand(6, K0) * ss.Ri(I)))
            If WW.Sizes(I) < 1.0# Then WW.Sizes(I) = 1.0#
            WW.Sizes(0) = WW.Sizes(0) + WW.Sizes(I)
            If WW.MaxN < WW.Sizes(I) Then
                WW.MaxN = WW.Sizes(I)
            End If
        Next I
        WW.Power = 1.0# - WW.Beta
        WW.NumQs = 25
        ReDim WW.Quantiles(WW.NumQs)
        ' ComputeTailArea writes Quantiles(0) and stores the adjusted level in ss.Alpha1, which
        ' TabulateCounts uses for test 1.
        ComputeTailArea(WW.Alpha, ss.Alpha1, ss.NGroups, ss.Con.NumContrasts, WW.Sizes, WW.Quantiles)

        WW.Old1 = 999.0#
        WW.Old2 = 999.0#
        ' Each group's parameters are pushed into its data records before its mixture mean is
        ' taken. Means0(0) and Means1(0) become size-weighted averages: sizes 10 and 20 with means
        ' 4 and 7 give 180 / 30 = 6.
        For I = 1 To ss.NGroups
            SimulationStats.PushParamsToCompsC(WW, XI1Data(I))
            SimulationStats.PushParamsToCompsC(WW, XI2Data(I))
            WW.Means0(I) = DistributionSampling.ComputeMixtureMean(XI1Data(I))
            WW.Means1(I) = DistributionSampling.ComputeMixtureMean(XI2Data(I))
            XI1Data(I).SampleIndex = CInt(WW.Sizes(I))
            XI2Data(I).SampleIndex = CInt(WW.Sizes(I))
            WW.Means0(0) = WW.Means0(0) + WW.Sizes(I) * WW.Means0(I)
            WW.Means1(0) = WW.Means1(0) + WW.Sizes(I) * WW.Means1(I)
        Next I
        If WW.Sizes(0) > 0.0# Then
            WW.Means0(0) = WW.Means0(0) / WW.Sizes(0)
            WW.Means1(0) = WW.Means1(0) / WW.Sizes(0)
        End If

        XI1Data(0).Mean = WW.Means0(0)
        XI2Data(0).Mean = WW.Means1(0)
        NumMaster = XI1Data(1).NMaster
        ' NumMaster comes from group 1 only. When it is 0, MnY1Out and MnY2Out are left as passed
        ' in.
        If NumMaster > 0 Then
            ReDim MnY1Out(ss.NGroups, NumMaster)
            For I = 1 To ss.NGroups
                With ff
                    RichTextFormatter.InsertTaggedText(.RichTextBox_Notes, vbCrLf & "Sort1 " & CStr(I))
                End With
                WindowHelpers.HighlightSelectionRed()
                ' Each group gets NumMaster bounded draws in its row, with a progress note written
                ' before each group.
                DistributionSampling.GenerateBoundedSamples(NumMaster, XI1Data(I), WorkArray)
                For IJ = 1 To NumMaster
                    MnY1Out(I, IJ) = WorkArray(IJ)
                Next IJ
            Next I
            ReDim MnY2Out(ss.NGroups, NumMaster)
            For I = 1 To ss.NGroups
                With ff
                    RichTextFormatter.InsertTaggedText(.RichTextBox_Notes, vbCrLf & "Sort2 " & CStr(I))
                End With
                WindowHelpers.HighlightSelectionRed()
                DistributionSampling.GenerateBoundedSamples(NumMaster, XI2Data(I), WorkArray)
                For IJ = 1 To NumMaster
                    MnY2Out(I, IJ) = WorkArray(IJ)
                Next IJ
            Next I
        End If
    End Sub
End Module
