' Simulates run lengths for several chart types and searches for the subgroup size that brings a
' run-length summary below a target. The mean-based charts are Shewhart X-bar, CUSUM, FIR CUSUM
' and EWMA, each alone or combined with Shewhart limits; the spread charts monitor subgroup range
' and standard deviation. LoadChartParameters copies one column of the CData grid into
' ControlChartType, derives alpha-based critical values and pushes parameter values into the two
' simulation descriptions held in ControlChartSimType. ComputeChartLimits and ComputeRangeLimits
' then set or estimate control limits and fill per-simulation run-length arrays in
' RunLengthHoldType. The two search routines repeat that cycle, writing each trial size into row 6
' of the grid, and the copy routines read back stored bounds for reporting.
Partial Module ControlChartCalculator

    <Serializable()>
    Public Structure ControlChartType
        ''' <summary>
        ''' Sized by LoadChartParameters to LenParms of Sim(1); slots 1 to 6 may be filled from grid
        ''' rows. AssignSimParameters reads slots through each parameter's DType, so every nonzero
        ''' DType must lie within this array's bounds.
        ''' </summary>
        Dim ParameterValues() As Double
        ''' <summary>
        ''' Alpha comes from grid row 4. Alpha1 is the tail probability ComputeAlphaLimits derives
        ''' from it: Alpha, Alpha / 2 or 1 - Alpha, depending on AltHypo.
        ''' </summary>
        Dim Alpha, Alpha1 As Double
        Dim Corr As Double
        ''' <summary>
        ''' Chi-square critical values from ComputeAlphaLimits on 2 * N1 degrees of freedom; CSHi is
        ''' set only on the two-sided path and otherwise keeps its earlier value.
        ''' </summary>
        Dim CSLow, CSHi As Double
        Dim FRatio0, CS0 As Double
        Dim Df1, Df2 As Double
        ''' <summary>
        ''' Result holder: ComputeChartLimits and ComputeRangeLimits reallocate its per-simulation
        ''' arrays, and the search routines write the trial summaries and found sizes into it.
        ''' </summary>
        Dim RunLength As RunLengthHoldType
        ''' <summary>
        ''' Both Beta and Power are loaded from grid row 5; the search routines compare each
        ''' run-length summary against Power as their target.
        ''' </summary>
        Dim Beta, Power As Double
        ''' <summary>
        ''' Computed as Mean2 - Mean1 from the raw grid values, before LoadChartParameters replaces
        ''' both means with mixture means.
        ''' </summary>
        Dim MeanDifference As Double
        Dim EqLower, EqUpper As Double
        Dim EqType As Integer
        ''' <summary>
        ''' Start as grid rows 1 and 2, then are overwritten with the mixture means of Sim(0) and
        ''' Sim(1) once parameters are assigned; those means are also written back into the grid.
        ''' </summary>
        Dim Mean1, Mean2 As Double
        Dim MeanA0, MeanA1, MeanB0, MeanB1 As Double
        Dim ReferenceMeans0(), ReferenceMeans1() As Double
        ''' <summary>
        ''' N1 is the subgroup size from grid row 6, raised to 1 when smaller. It is the quantity
        ''' the search routines vary by rewriting row 6.
        ''' </summary>
        Dim N1, N2 As Double
        Dim SampleSizes() As Double, MaxN As Double
        Dim NumQs As Integer
        Dim Q() As Double
        ''' <summary>
        ''' Xa is the Student t quantile at Alpha1 with N1 - 1 degrees of freedom, taken as an
        ''' absolute value on the two-sided path.
        ''' </summary>
        Dim Xa As Double, Xg As Double, Za As Double
        ''' <summary>
        ''' Both are set to the same ConstantKeyValue(9) entry on every LoadChartParameters call.
        ''' </summary>
        Dim Old1, Old2 As Double
        Dim NIM As Double
        ''' <summary>
        ''' MeanLine and SD come from grid rows 11 and 12 and give the known centre line and process
        ''' SD when CLsSpecBy is 0. NPrelim, also from row 11, is the number of preliminary
        ''' subgroups used when limits are estimated instead.
        ''' </summary>
        Dim MeanLine, SD, NPrelim As Double
        ''' <summary>
        ''' Grid row 10: a z multiplier when ZorP is 0, otherwise a probability that the limit
        ''' routines turn into a z value through the normal quantile.
        ''' </summary>
        Dim ZorProb As Double
    End Structure

    <Serializable()>
    Public Structure ControlChartSimType
        Dim SimAlpha As Double
        ''' <summary>
        ''' Sim(0) supplies the preliminary subgroups from which limits are estimated. Sim(1)
        ''' supplies the monitored subgroups whose run lengths are counted, and its SampleCount sets
        ''' both the number of simulations and the length of every run-length array.
        ''' </summary>
        Dim Sim() As SimulationMath.SimDataType
        Dim Sim2() As SimulationMath.SimDataType
        Dim Trim_Renamed As Double
        Dim Test As String
        Dim TestPlotName As String
        ''' <summary>
        ''' The run-length loops visit tests 0 to NumTests - 1, while the search routines copy and
        ''' restore TestActive entries 0 to NumTests, so TestActive needs NumTests + 1 elements.
        ''' </summary>
        Dim NumTests As Integer
        Dim TestType As Integer
        ''' <summary>
        ''' One flag per test, indexed from 0. A nonzero entry makes the limit and run-length
        ''' routines simulate that test; the search routines temporarily replace the array with one
        ''' where only the test being searched is on.
        ''' </summary>
        Dim TestActive() As Integer
        Dim TestName() As String
        Dim TestName1() As String
        Dim TestName2() As String
        Dim Str_Renamed() As String
        Dim UseR As Integer
        Dim PercentorAvgStr As String
        Dim PercentorAvg As Integer
        Dim PercentorAvgVal As Double
        Dim RunLengthStr As String
        Dim AvgMedorPercentileStr1 As String
        Dim IsAvgMedorPercentile1 As Integer
        Dim AvgMedorPercentileVal1 As Double
        Dim AvgMedorPercentileStr2 As String
        Dim IsAvgMedorPercentile2 As Integer
        Dim AvgMedorPercentileVal2 As Double
        Dim NPrelimStr As String, NPrelim As Integer
        Dim N1Str, N2Str As String
        ''' <summary>
        ''' Read by ComputeAlphaLimits: 1 and 2 select the two one-sided paths, and any other value
        ''' selects the two-sided path.
        ''' </summary>
        Dim AltHypo As Integer
        ''' <summary>
        ''' When 5, every run-length array is allocated regardless of TestActive, and the copy
        ''' routines return four percentile bounds instead of two trial bounds.
        ''' </summary>
        Dim SolveFor As Integer
        Dim HortAxis As Integer
        Dim Grouping As Integer
        Dim Search As Integer
        Dim Statement As Integer
        ''' <summary>
        ''' 0 means limits come from the known MeanLine and SD. Any nonzero value makes the limit
        ''' routines re-estimate limits in each simulation, but NComb is taken from NPrelim only
        ''' when this equals 1.
        ''' </summary>
        Dim CLsSpecBy As Integer
        ''' <summary>
        ''' 0 gives two-sided range and SD limits; any other value sets each lower spread limit to
        ''' 0, leaving only the upper limit able to signal.
        ''' </summary>
        Dim TwoorOne As Integer
        Dim MeanStr As String
        Dim SDStr As String
        ''' <summary>
        ''' 0 means ZorProb already is the z multiplier; otherwise ZorProb is treated as a
        ''' probability and converted through the normal quantile.
        ''' </summary>
        Dim ZorP As Integer
        Dim ZorPStr As String
        Dim NumPrelimSamps As String
        Dim SDEstimation As Integer
        ''' <summary>
        ''' Cap on subgroups per simulated run. A run that never signals is recorded as exactly this
        ''' value, so the run lengths are censored at it.
        ''' </summary>
        Dim MaxRunLength As Integer
        ''' <summary>
        ''' Shewhart mean limits used by the X-bar test and the three combined tests; set by
        ''' ComputeChartLimits.
        ''' </summary>
        Dim LCL, UCL As Double
        ''' <summary>
        ''' Range limits and moment-based SD limits from ComputeRangeLimits; the next pair holds the
        ''' chi-square probability limits for the SD.
        ''' </summary>
        Dim LCLR, UCLR As Double
        Dim LCLS, UCLS As Double
        Dim LCLSProb, UCLSProb As Double
        ''' <summary>
        ''' In the estimated path of ComputeChartLimits, 0 estimates sigma from the average subgroup
        ''' range and any other value from the average subgroup SD.
        ''' </summary>
        Dim RangeorSD As Integer
        Dim KStr As String
        Dim HStr As String
        Dim FIRStr As String
        Dim RStr As String
        Dim LStr As String
        ''' <summary>
        ''' CUSUM reference value, subtracted from each standardized subgroup mean before it is
        ''' added to a sum.
        ''' </summary>
        Dim LimitMultiplier As Double
        ''' <summary>
        ''' CUSUM signal threshold; a sum must strictly exceed it to signal.
        ''' </summary>
        Dim DecisionInterval As Double
        ''' <summary>
        ''' Starting value of both CUSUM sums in the FIR tests; the plain CUSUM tests start both
        ''' sums at 0.
        ''' </summary>
        Dim HeadStartValue As Double
        ''' <summary>
        ''' EWMA weight on the newest subgroup mean. For values strictly between 0 and 2 the factor
        ''' under the limit's square root stays positive.
        ''' </summary>
        Dim SmoothingWeight As Double
        ''' <summary>
        ''' Multiplier on the EWMA standard error that sets the half width of the EWMA limits.
        ''' </summary>
        Dim LimitWidth As Double
        ''' <summary>
        ''' When 1, Shewhart mean limits are computed; the combined tests compare against OS.UCL and
        ''' OS.LCL either way.
        ''' </summary>
        Dim HasShewhart As Integer
        Dim HasShewhartEach() As Integer
        'report options
        Dim ShowReports As Integer
        Dim ShowCI As Integer
        Dim ShowHistograms As Integer
        Dim ShowDefs As Integer
        Dim ShowRef As Integer
        Dim ShowDetail As Integer
        Dim ShowCompare As Integer
        Dim ShowComparePlots As Integer
        'decimals
        Dim DecimalRptProbs As Integer
        Dim DecimalMeans As Integer
        Dim DecimalES As Integer
        Dim DecimalRatio As Integer
        Dim DecimalRunLength As Integer
        Dim DecimalDistParms As Integer
        Dim DecimalZ As Integer
        Dim Decimal2SidedProb As Integer
        'charts
        Dim ChartSettings As PassStructures.PassChartType
        Dim PlotSettings As PassStructures.PassPlotType
    End Structure

    <Serializable()>
    Public Structure RunLength1HoldType
        Dim H As RunLengthHoldType
    End Structure

    <Serializable()>
    Public Structure RunLengthHoldType
        'percentile values
        Dim PercentileValXbar1, PercentileValXbarLo1, PercentileValXbarHi1 As Double
        ''' <summary>
        ''' Suffixes 1 and 2 mark the two percentiles, and Lo and Hi mark bounds;
        ''' CopyPercentileValues returns the Lo and Hi values when SolveFor is 5.
        ''' </summary>
        Dim PercentileValXbar2, PercentileValXbarLo2, PercentileValXbarHi2 As Double
        Dim PercentileValCusum1, PercentileValCusumLo1, PercentileValCusumHi1 As Double
        Dim PercentileValCusum2, PercentileValCusumLo2, PercentileValCusumHi2 As Double
        Dim PercentileValCusumXbar1, PercentileValCusumXbarLo1, PercentileValCusumXbarHi1 As Double
        Dim PercentileValCusumXbar2, PercentileValCusumXbarLo2, PercentileValCusumXbarHi2 As Double
        Dim PercentileValFIRCusum1, PercentileValFIRCusumLo1, PercentileValFIRCusumHi1 As Double
        Dim PercentileValFIRCusum2, PercentileValFIRCusumLo2, PercentileValFIRCusumHi2 As Double
        Dim PercentileValFIRCusumXbar1, PercentileValFIRCusumXbarLo1, PercentileValFIRCusumXbarHi1 As Double
        Dim PercentileValFIRCusumXbar2, PercentileValFIRCusumXbarLo2, PercentileValFIRCusumXbarHi2 As Double
        Dim PercentileValEWMA1, PercentileValEWMALo1, PercentileValEWMAHi1 As Double
        Dim PercentileValEWMA2, PercentileValEWMALo2, PercentileValEWMAHi2 As Double
        Dim PercentileValEWMAXbar1, PercentileValEWMAXbarLo1, PercentileValEWMAXbarHi1 As Double
        Dim PercentileValEWMAXbar2, PercentileValEWMAXbarLo2, PercentileValEWMAXbarHi2 As Double
        'run length trial
        Dim RunLengthTrialXbar, RunLengthTrialXbarLo, RunLengthTrialXbarHi As Double
        ''' <summary>
        ''' Trial fields hold the run-length summary and its two bounds for the last subgroup size
        ''' the search evaluated for each test.
        ''' </summary>
        Dim RunLengthTrialCusum, RunLengthTrialCusumLo, RunLengthTrialCusumHi As Double
        Dim RunLengthTrialCusumXbar, RunLengthTrialCusumXbarLo, RunLengthTrialCusumXbarHi As Double
        Dim RunLengthTrialFIRCusum, RunLengthTrialFIRCusumLo, RunLengthTrialFIRCusumHi As Double
        Dim RunLengthTrialFIRCusumXbar, RunLengthTrialFIRCusumXbarLo, RunLengthTrialFIRCusumXbarHi As Double
        Dim RunLengthTrialEWMA, RunLengthTrialEWMALo, RunLengthTrialEWMAHi As Double
        Dim RunLengthTrialEWMAXbar, RunLengthTrialEWMAXbarLo, RunLengthTrialEWMAXbarHi As Double
        ''' <summary>
        ''' Subgroup size the search settled on for each mean-based test.
        ''' </summary>
        Dim NXbar, NCusum, NCusumXbar, NFIRCusum, NFIRCusumXbar, NEWMA, NEWMAXbar As Double
        Dim Status(,) As Integer
        Dim Sim As PowerTypes.MCSimOutType
        Dim SimCI() As StatModels.ConLimType
        ''' <summary>
        ''' One run length per simulation, written from index 1 to SampleCount; index 0 is allocated
        ''' but never written by the simulation loops.
        ''' </summary>
        Dim RunLengthXbar() As Double
        Dim RunLengthCusum() As Double
        Dim RunLengthCusumXbar() As Double
        Dim RunLengthFIRCusum() As Double
        Dim RunLengthFIRCusumXbar() As Double
        Dim RunLengthEWMA() As Double
        Dim RunLengthEWMAXbar() As Double

        'for chart 3 runlengths
        Dim RunLengthR(), RunLengthS(), RunLengthSProb() As Double
        ''' <summary>
        ''' Trial summary and bounds for the range, SD and probability-SD tests, filled by
        ''' SearchRSRunLengths.
        ''' </summary>
        Dim RunLengthTrialR, RunLengthTrialRLo, RunLengthTrialRHi As Double
        Dim RunLengthTrialS, RunLengthTrialSLo, RunLengthTrialSHi As Double
        Dim RunLengthTrialSProb, RunLengthTrialSProbLo, RunLengthTrialSProbHi As Double
        ''' <summary>
        ''' Subgroup sizes found for the three spread tests.
        ''' </summary>
        Dim NR, NS, NSProb As Double
        'percentile values
        Dim PercentileValR1, PercentileValRLo1, PercentileValRHi1 As Double
        Dim PercentileValR2, PercentileValRLo2, PercentileValRHi2 As Double
        Dim PercentileValS1, PercentileValSLo1, PercentileValSHi1 As Double
        Dim PercentileValS2, PercentileValSLo2, PercentileValSHi2 As Double
        Dim PercentileValSProb1, PercentileValSProbLo1, PercentileValSProbHi1 As Double
        Dim PercentileValSProb2, PercentileValSProbLo2, PercentileValSProbHi2 As Double

    End Structure

    ''' <summary>
    ''' Loads column Tmp of CData into OC, then configures both simulations in OS so their
    ''' distributions use those values. Y and Temp are reset to 0 for the caller. The search
    ''' routines call this before every limit computation, so rewriting CData(6, Tmp) between calls
    ''' is how a new subgroup size takes effect. On return, CData rows 1 and 2 hold the mixture
    ''' means rather than the values read at the start.
    ''' </summary>
    Public Sub LoadChartParameters(ByRef Y As Integer, ByRef Temp As Integer, ByRef Tmp As Integer, ByRef OC As ControlChartType, ByRef CData(,) As Double, ByRef OS As ControlChartSimType)

        Dim Sims As Integer

        Y = 0
        'get from CData
        With OC
            Temp = 0
            .Mean1 = CData(1, Tmp)
            .Mean2 = CData(2, Tmp)
            .MeanDifference = .Mean2 - .Mean1
            .Alpha = CData(4, Tmp)
            .Beta = CData(5, Tmp)
            .N1 = CData(6, Tmp)
            .ZorProb = CData(10, Tmp)
            .Power = CData(5, Tmp)
            ' Row 11 means different things by mode: the known centre line (with SD in row 12)
            ' when limits are given, or the preliminary subgroup count when they are estimated.
            If (OS.CLsSpecBy = 0) Then
                .MeanLine = CData(11, Tmp)
                .SD = CData(12, Tmp)
            Else
                .NPrelim = CData(11, Tmp)
            End If
        End With

        ' A subgroup size below 1 would leave nothing to average, so it is raised to 1 before any
        ' critical values are derived from it.
        If (OC.N1 < 1) Then OC.N1 = 1

        ' Reallocated on each call, so slots not filled below are 0 rather than left over from a
        ' previous call.
        ReDim OC.ParameterValues(OS.Sim(1).Parameters.LenParms)

        ' A slot is filled only when either simulation's P entry for it is nonzero; otherwise it
        ' stays 0. Grid rows map to slots 1 to 6 as rows 1, 2, 3, 7, 8 and 9, skipping rows 4 to
        ' 6, which hold alpha, beta and N.
        If ((OS.Sim(0).Parameters.P(1) Or OS.Sim(1).Parameters.P(1)) <> (0)) Then Sims = (0) Else Sims = (1)
        If (Sims = (0)) Then OC.ParameterValues(1) = CData(1, Tmp)

        If ((OS.Sim(0).Parameters.P(2) Or OS.Sim(1).Parameters.P(2)) <> (0)) Then Sims = (0) Else Sims = (1)
        If (Sims = (0)) Then OC.ParameterValues(2) = CData(2, Tmp)

        If ((OS.Sim(0).Parameters.P(3) Or OS.Sim(1).Parameters.P(3)) <> (0)) Then Sims = (0) Else Sims = (1)
        If (Sims = (0)) Then OC.ParameterValues(3) = CData(3, Tmp)

        If ((OS.Sim(0).Parameters.P(4) Or OS.Sim(1).Parameters.P(4)) <> (0)) Then Sims = (0) Else Sims = (1)
        ' Slot 4 reads row 7 because row 4 already holds Alpha.
        If (Sims = (0)) Then OC.ParameterValues(4) = CData(7, Tmp)

        If ((OS.Sim(0).Parameters.P(5) Or OS.Sim(1).Parameters.P(5)) <> (0)) Then Sims = (0) Else Sims = (1)
        If (Sims = (0)) Then OC.ParameterValues(5) = CData(8, Tmp)

        If ((OS.Sim(0).Parameters.P(6) Or OS.Sim(1).Parameters.P(6)) <> (0)) Then Sims = (0) Else Sims = (1)
        If (Sims = (0)) Then OC.ParameterValues(6) = CData(9, Tmp)

        ' Runs after N1 is clamped, since the chi-square and t degrees of freedom are derived from
        ' N1.
        ComputeAlphaLimits(OC.Alpha, OC.Alpha1, OC.N1, OC.Xa, OC.CSLow, OC.CSHi, OS)

        OC.Old1 = ConstantTable2.ConstantKeyValue(9)
        OC.Old2 = ConstantTable2.ConstantKeyValue(9)
        ' Both simulations are updated in place through the array elements of OS.Sim, so sampling
        ' in the limit routines sees the new parameter values.
        AssignSimParameters(OC, OS.Sim(0))
        AssignSimParameters(OC, OS.Sim(1))
        ' The means are recomputed after assignment so they reflect the values just pushed, and
        ' they are written back so the grid shows them.
        OC.Mean2 = DistributionSampling.ComputeMixtureMean(OS.Sim(1))
        OC.Mean1 = DistributionSampling.ComputeMixtureMean(OS.Sim(0))
        CData(1, Tmp) = OC.Mean1
        CData(2, Tmp) = OC.Mean2

    End Sub

    ''' <summary>
    ''' Walks every component, distribution and parameter of S, replacing a parameter's D with
    ''' C.ParameterValues(DType) wherever DType is nonzero; a DType of 0 leaves the value as it was.
    ''' Component weights follow the same rule, and NormalizeComponentWeights runs last so it sees
    ''' every weight change made here.
    ''' </summary>
    Public Sub AssignSimParameters(ByRef C As ControlChartType, ByRef S As SimulationMath.SimDataType)
        Dim Comp As Integer, Parm As Integer, Y As Integer, I As Integer
        'puts values from c.x into parameters in s

        'loop through all distributions and parms
        For Comp = 1 To S.NComps
            'loop through all distributions in a component
            For Parm = 1 To S.Comp(Comp).NDist
                ' Example: a parameter with DType 4 takes ParameterValues(4), which
                ' LoadChartParameters filled from grid row 7.
                For I = 1 To S.Comp(Comp).Dist(Parm).NParms
                    Y = S.Comp(Comp).Dist(Parm).Parms(I).DType
                    If (Y <> 0) Then S.Comp(Comp).Dist(Parm).Parms(I).D = C.ParameterValues(Y)
                Next I
            Next Parm

            'put c.weight into s object's value
            Y = S.Comp(Comp).Weight.DType
            ' Each component's weight is assigned once, after all of that component's
            ' distributions are handled.
            If (Y <> 0) Then S.Comp(Comp).Weight.D = C.ParameterValues(Y)
        Next Comp

        'now reweight the weights for each component
        DistributionSampling.NormalizeComponentWeights(S)

    End Sub

    ''' <summary>
    ''' Derives the tail probability Alpha1, chi-square critical values on 2 * N1 degrees of freedom
    ''' and a t critical value Xa on N1 - 1 degrees of freedom, with the tails chosen by OS.AltHypo.
    ''' Example: Alpha 0.05 with AltHypo 0 gives Alpha1 0.025, CSLow at 0.025 and CSHi at 0.975.
    ''' AltHypo 1 instead puts CSLow at 0.95 and leaves CSHi untouched.
    ''' </summary>
    Public Sub ComputeAlphaLimits(ByRef Alpha As Double, ByRef Alpha1 As Double, ByRef N1 As Double, ByRef Xa As Double, ByRef CSLow As Double, ByRef CSHi As Double, ByRef OS As ControlChartSimType)

        Dim Temp As Double, J As Double, Alt As Integer, Prob As Double, Df As Double

        ' Degrees of freedom for the chi-square quantiles; with N1 = 5 this is 10.
        Temp = (N1 + N1)
        Alt = OS.AltHypo
        If (Alt = 1) Then
            Alpha1 = Alpha
            Prob = 1 - Alpha
            CSLow = ApproximationMath.ChiSquareInverseCdf(Prob, Temp)
        ElseIf (Alt <> 2) Then
            Alpha1 = Alpha / 2
            CSLow = ApproximationMath.ChiSquareInverseCdf(Alpha1, Temp)
            Prob = 1 - Alpha1
            CSHi = ApproximationMath.ChiSquareInverseCdf(Prob, Temp)
        Else
            ' Here Alpha1 is the complement, so the t quantile below is taken at 1 - Alpha rather
            ' than at Alpha.
            Alpha1 = 1 - Alpha
            CSLow = ApproximationMath.ChiSquareInverseCdf(Alpha, Temp)
        End If

        Df = N1 - 1
        J = ApproximationMath.StudentTQuantile(Alpha1, Df)
        Alt = OS.AltHypo
        Select Case Alt
            Case 1, 2
                Xa = J
            ' The two-sided path keeps only the magnitude of the quantile, so Xa is never negative
            ' there, while the one-sided paths keep the sign.
            Case Else
                Xa = System.Math.Abs(J)
        End Select
    End Sub

    ''' <summary>
    ''' Simulates run lengths for the mean-based tests. Limits come either from the known MeanLine
    ''' and SD or, in each simulation, from NComb preliminary subgroups drawn from Sim(0). Each
    ''' active test then draws subgroups of size N1 from Sim(1) until it signals or reaches
    ''' MaxRunLength, and stores that count at index J of its array. The search routines call this
    ''' after LoadChartParameters and before ComputeRunLengthSummary.
    ''' </summary>
    Public Sub ComputeChartLimits(ByRef OC As ControlChartType, ByRef OS As ControlChartSimType, ByRef PF As PASS_2025.PanelFrm)
        Dim Tmp() As Double = Nothing, Y() As Double = Nothing
        Dim Sims As Integer
        ' Working subgroup size; it is reassigned from Expected after the ControlChartC4 call in
        ' the SD-estimation branch.
        Dim N1 As Integer = CInt(OC.N1)
        Dim T As Integer
        Dim Q As Double
        Dim RunLength As Integer
        Dim X As Integer, J As Integer, K As Integer, L As Integer
        Dim MeanA As Double, Length As Double
        Dim SD As Double, PrelimSD As Double
        Dim MeanX As Double, SumR As Double, SumS As Double, RangeVal As Double
        Dim rMin As Double, rMax As Double, SD1 As Double, RawSD As Double
        Dim ZS1 As Double, ZS2 As Double
        Dim B1 As Double, C4 As Double, CS0 As Double
        Dim UCLX As Double, LCLX As Double
        Dim Expected As Double
        Dim CusumUp As Double, CusumDown As Double, NewUp As Double, NewDown As Double
        Dim NComb As Integer

        With OC
            ' In mode 5 all seven arrays are allocated so results exist for every test. Otherwise
            ' only active tests get fresh arrays, and inactive ones keep their previous contents.
            If (OS.SolveFor = 5) Then
                ReDim .RunLength.RunLengthXbar(OS.Sim(1).SampleCount)
                ReDim .RunLength.RunLengthCusum(OS.Sim(1).SampleCount)
                ReDim .RunLength.RunLengthCusumXbar(OS.Sim(1).SampleCount)
                ReDim .RunLength.RunLengthFIRCusum(OS.Sim(1).SampleCount)
                ReDim .RunLength.RunLengthFIRCusumXbar(OS.Sim(1).SampleCount)
                ReDim .RunLength.RunLengthEWMA(OS.Sim(1).SampleCount)
                ReDim .RunLength.RunLengthEWMAXbar(OS.Sim(1).SampleCount)
            Else
                If ((OS.TestActive(0)) <> (0)) Then Sims = (0) Else Sims = (1)
                If (Sims = (0)) Then ReDim .RunLength.RunLengthXbar(OS.Sim(1).SampleCount)
                If ((OS.TestActive(1)) <> (0)) Then Sims = (0) Else Sims = (1)
                If (Sims = (0)) Then ReDim .RunLength.RunLengthCusum(OS.Sim(1).SampleCount)
                If ((OS.TestActive(2)) <> (0)) Then Sims = (0) Else Sims = (1)
                If (Sims = (0)) Then ReDim .RunLength.RunLengthCusumXbar(OS.Sim(1).SampleCount)
                If ((OS.TestActive(3)) <> (0)) Then Sims = (0) Else Sims = (1)
                If (Sims = (0)) Then ReDim .RunLength.RunLengthFIRCusum(OS.Sim(1).SampleCount)
                If ((OS.TestActive(4)) <> (0)) Then Sims = (0) Else Sims = (1)
                If (Sims = (0)) Then ReDim .RunLength.RunLengthFIRCusumXbar(OS.Sim(1).SampleCount)
                If ((OS.TestActive(5)) <> (0)) Then Sims = (0) Else Sims = (1)
                If (Sims = (0)) Then ReDim .RunLength.RunLengthEWMA(OS.Sim(1).SampleCount)
                If ((OS.TestActive(6)) <> (0)) Then Sims = (0) Else Sims = (1)
                If (Sims = (0)) Then ReDim .RunLength.RunLengthEWMAXbar(OS.Sim(1).SampleCount)
            End If
        End With

        ' Example: with ZorP nonzero and ZorProb 0.0027, Expected is 0.00135, whose normal
        ' quantile is about -3, so Q is 3.
        If (OS.ZorP = 0) Then
            Q = OC.ZorProb
        Else
            Expected = OC.ZorProb / 2
            Q = Math.Abs(ApproximationMath.StandardNormalQuantile(Expected))
        End If

        ' With known limits, the Shewhart bounds are fixed for all simulations. Example: MeanLine
        ' 10, SD 2, N1 4 and Q 3 give UCL 13 and LCL 7.
        If (OS.CLsSpecBy = 0) AndAlso (OS.HasShewhart = 1) Then
            OS.UCL = (OC.MeanLine + (Q * OC.SD) / Math.Sqrt(N1))
            OS.LCL = (OC.MeanLine - (Q * OC.SD) / Math.Sqrt(N1))
        End If

        ' NComb is the number of preliminary subgroups and is set here only when CLsSpecBy is 1.
        If ((OS.CLsSpecBy) = (1)) Then NComb = CInt(OC.NPrelim)
        ' Each J is one independent simulation, and its results go to index J of each active
        ' test's array, matching the arrays' upper bound of SampleCount.
        For J = 1 To OS.Sim(1).SampleCount

            ' Progress goes to the panel's notes box only every ConstantHashValue(32) simulations,
            ' not on every pass.
            If (J Mod ConstantTable2.ConstantHashValue(32) = 0) Then
                'update screen
                With PF
                    RichTextFormatter.InsertTaggedText(.RichTextBox_Notes, "Simulation #" & CStr(J) & "Out of " & CStr(OS.Sim(1).SampleCount) & " Using N=" & CStr(N1))
                End With
                WindowHelpers.HighlightSelectionRed()
            End If

            ' Estimated limits are rebuilt from fresh preliminary data in every simulation, so the
            ' run lengths include the variation that comes from estimating the limits.
            If ((OS.CLsSpecBy) <> (0)) Then Sims = (0) Else Sims = (1)
            If (Sims = (0)) Then
                CS0 = 0
                ' Subgroups of one have no within-subgroup spread, so NComb individual values are
                ' drawn, and their overall sample SD divided by C4 stands in for sigma.
                If (N1 = 1) Then
                    DistributionSampling.GenerateSamples(NComb, OS.Sim(0), Tmp)
                    For K = 1 To NComb
                        CS0 += Tmp(K)
                    Next K
                    CS0 /= NComb
                    Length = 0
                    For K = 1 To NComb
                        Length += Math.Pow((Tmp(K) - CS0), 2)
                    Next K
                    Length = Math.Sqrt(Length / (NComb - 1))
                    RawSD = Length
                    Expected = NComb
                    C4 = ApproximationMath.ControlChartC4(Expected)
                    NComb = CInt(Expected)
                    Length = RawSD / C4
                Else
                    ' RangeorSD 0 estimates sigma as the average subgroup range divided by
                    ' LookupRangeFactor(N1); otherwise it uses the average subgroup SD divided by
                    ' C4. In both branches CS0 accumulates subgroup means and becomes the grand
                    ' mean after the division below.
                    If (OS.RangeorSD = 0) Then
                        SumR = 0
                        For X = 1 To NComb
                            DistributionSampling.GenerateSamples(N1, OS.Sim(0), Tmp)
                            MeanX = 0
                            ' Min and max start at the first value, so the range is correct for
                            ' any subgroup size.
                            rMin = Tmp(1)
                            rMax = Tmp(1)
                            For L = 1 To N1
                                MeanX += Tmp(L)
                                If (Tmp(L) < rMin) Then rMin = Tmp(L)
                                If (Tmp(L) > rMax) Then rMax = Tmp(L)
                            Next L
                            RangeVal = rMax - rMin
                            SumR += RangeVal
                            MeanX /= N1
                            CS0 += MeanX
                        Next X
                        SumR /= NComb
                        ' Example: an average range of 5 with a factor of 2.5 gives a sigma
                        ' estimate (Length) of 2.
                        B1 = LookupRangeFactor(N1)
                        Length = SumR / B1
                    Else
                        SumS = 0
                        For X = 1 To NComb
                            DistributionSampling.GenerateSamples(N1, OS.Sim(0), Tmp)
                            MeanX = 0
                            For L = 1 To N1
                                MeanX += Tmp(L)
                            Next L
                            MeanX /= N1
                            SD1 = 0
                            For L = 1 To N1
                                SD1 += Math.Pow((Tmp(L) - MeanX), 2)
                            Next L
                            SD1 = Math.Sqrt(SD1 / (N1 - 1))
                            SumS += SD1
                            CS0 += MeanX
                        Next X
                        SumS /= NComb
                        Expected = N1
                        B1 = ApproximationMath.ControlChartC4(Expected)
                        N1 = CInt(Expected)
                        C4 = B1
                        Length = SumS / C4
                    End If
                    ' Only the subgroup branches divide here; the N1 = 1 branch already divided
                    ' CS0 by NComb.
                    CS0 /= NComb
                End If
                ' Centred on the estimated grand mean, with a spread of Length / sqrt(N1).
                ' Example: CS0 10, Length 2, N1 4 and Q 3 give 13 and 7.
                If (OS.HasShewhart = 1) Then
                    OS.UCL = CS0 + Q * Length / Math.Sqrt(N1)
                    OS.LCL = CS0 - Q * Length / Math.Sqrt(N1)
                End If
            End If

            ' T maps to tests as follows: 0 X-bar, 1 CUSUM, 2 CUSUM plus Shewhart, 3 FIR CUSUM, 4
            ' FIR CUSUM plus Shewhart, 5 EWMA, and anything higher EWMA plus Shewhart.
            For T = 0 To OS.NumTests - 1
                If ((OS.TestActive(T)) <> (0)) Then Sims = (0) Else Sims = (1)
                If (Sims = (0)) Then
                    Select Case T
                        Case 0
                            ' Preset to the cap, so a run that never signals records MaxRunLength.
                            RunLength = OS.MaxRunLength
                            For X = 1 To OS.MaxRunLength
                                ' Each pass draws one fresh subgroup from Sim(1); only Y(1) to
                                ' Y(N1) are read.
                                DistributionSampling.GenerateSamples(N1, OS.Sim(1), Y)
                                MeanA = 0
                                For K = 1 To N1
                                    MeanA = MeanA + Y(K)
                                Next K
                                MeanA = (MeanA / N1)

                                ' The upper limit is checked first, and either limit ends the run
                                ' at the current subgroup number X.
                                If (MeanA > OS.UCL) Then
                                    RunLength = X
                                    Exit For
                                End If

                                If (MeanA < OS.LCL) Then
                                    RunLength = X
                                    Exit For
                                End If
                            Next X

                            OC.RunLength.RunLengthXbar(J) = RunLength
                        Case 1
                            RunLength = OS.MaxRunLength
                            NewDown = 0
                            CusumUp = 0
                            CusumDown = 0

                            For X = 1 To OS.MaxRunLength
                                DistributionSampling.GenerateSamples(N1, OS.Sim(1), Y)
                                MeanA = 0
                                For K = 1 To N1
                                    MeanA = MeanA + Y(K)
                                Next K
                                MeanA = (MeanA / N1)

                                ' The mean is standardized by the known or estimated centre and by
                                ' sigma / sqrt(N1), so LimitMultiplier and DecisionInterval are in
                                ' standard-error units.
                                If (OS.CLsSpecBy = 0) Then
                                    ZS2 = ((MeanA - OC.MeanLine) / (OC.SD / Math.Sqrt(N1)))
                                Else
                                    ZS2 = ((MeanA - CS0) / (Length / Math.Sqrt(N1)))
                                End If

                                ' Tabular two-sided CUSUM: each sum adds the standardized excess
                                ' over the reference value and is floored at 0. Example:
                                ' LimitMultiplier 0.5, ZS2 1.2 and CusumUp 0 give NewUp 0.7, while
                                ' NewDown stays 0.
                                NewUp = NumericHelpers.MaxDouble(0, ZS2 - OS.LimitMultiplier + CusumUp)
                                NewDown = NumericHelpers.MaxDouble(0, -ZS2 - OS.LimitMultiplier + CusumDown)
                                CusumUp = NewUp
                                CusumDown = NewDown
                                ' Example: with DecisionInterval 4 and ZS2 steady at 1.2, the
                                ' upper sum runs 0.7, 1.4, 2.1, 2.8, 3.5, 4.2 and signals at
                                ' subgroup 6.
                                If (NewUp > OS.DecisionInterval) Then
                                    RunLength = X
                                    Exit For
                                End If
                                If (NewDown > OS.DecisionInterval) Then
                                    RunLength = X
                                    Exit For
                                End If
                            Next X
                            OC.RunLength.RunLengthCusum(J) = RunLength
                        Case 2
                            ' Same CUSUM as test 1, with the Shewhart mean limits as a second way
                            ' to signal; within each subgroup the CUSUM sums are checked before
                            ' the limits.
                            RunLength = OS.MaxRunLength
                            NewDown = 0
                            CusumUp = 0
                            CusumDown = 0
                            For X = 1 To OS.MaxRunLength
                                DistributionSampling.GenerateSamples(N1, OS.Sim(1), Y)
                                MeanA = 0
                                For K = 1 To N1
                                    MeanA = MeanA + Y(K)
                                Next K
                                MeanA = (MeanA / N1)

                                If (OS.CLsSpecBy = 0) Then
                                    ZS2 = ((MeanA - OC.MeanLine) / (OC.SD / Math.Sqrt(N1)))
                                Else
                                    ZS2 = ((MeanA - CS0) / (Length / Math.Sqrt(N1)))
                                End If

                                NewUp = NumericHelpers.MaxDouble(0, ZS2 - OS.LimitMultiplier + CusumUp)
                                NewDown = NumericHelpers.MaxDouble(0, -ZS2 - OS.LimitMultiplier + CusumDown)
                                CusumUp = NewUp
                                CusumDown = NewDown
                                If (NewUp > OS.DecisionInterval) Then
                                    RunLength = X
                                    Exit For
                                End If
                                If (NewDown > OS.DecisionInterval) Then
                                    RunLength = X
                                    Exit For
                                End If
                                If (MeanA > OS.UCL) Then
                                    RunLength = X
                                    Exit For
                                End If
                                If (MeanA < OS.LCL) Then
                                    RunLength = X
                                    Exit For
                                End If
                            Next X
                            OC.RunLength.RunLengthCusumXbar(J) = RunLength
                        Case 3
                            ' FIR variant: both sums start at HeadStartValue instead of 0.
                            ' Example: head start 2, reference 0.5 and ZS2 steady at 1.2 give 2.7,
                            ' 3.4, 4.1, which signals at subgroup 3 against a DecisionInterval of
                            ' 4, instead of at subgroup 6.
                            RunLength = OS.MaxRunLength
                            NewDown = 0
                            CusumUp = OS.HeadStartValue
                            CusumDown = OS.HeadStartValue
                            For X = 1 To OS.MaxRunLength
                                DistributionSampling.GenerateSamples(N1, OS.Sim(1), Y)
                                MeanA = 0
                                For K = 1 To N1
                                    MeanA = MeanA + Y(K)
                                Next K
                                MeanA = (MeanA / N1)

                                If (OS.CLsSpecBy = 0) Then
                                    ZS2 = ((MeanA - OC.MeanLine) / (OC.SD / Math.Sqrt(N1)))
                                Else
                                    ZS2 = ((MeanA - CS0) / (Length / Math.Sqrt(N1)))
                                End If

                                NewUp = NumericHelpers.MaxDouble(0, ZS2 - OS.LimitMultiplier + CusumUp)
                                NewDown = NumericHelpers.MaxDouble(0, -ZS2 - OS.LimitMultiplier + CusumDown)
                                CusumUp = NewUp
                                CusumDown = NewDown
                                If (NewUp > OS.DecisionInterval) Then
                                    RunLength = X
                                    Exit For
                                End If
                                If (NewDown > OS.DecisionInterval) Then
                                    RunLength = X
                                    Exit For
                                End If
                            Next X
                            OC.RunLength.RunLengthFIRCusum(J) = RunLength
                        Case 4
                            'FIR AND UCL/LCL
                            RunLength = OS.MaxRunLength
                            ' Combines the head-start CUSUM with the Shewhart mean limits, checked
                            ' in that order.
                            NewDown = 0
                            CusumUp = OS.HeadStartValue
                            CusumDown = OS.HeadStartValue
                            For X = 1 To OS.MaxRunLength
                                DistributionSampling.GenerateSamples(N1, OS.Sim(1), Y)
                                MeanA = 0
                                For K = 1 To N1
                                    MeanA = MeanA + Y(K)
                                Next K
                                MeanA = (MeanA / N1)

                                If (OS.CLsSpecBy = 0) Then
                                    ZS2 = ((MeanA - OC.MeanLine) / (OC.SD / Math.Sqrt(N1)))
                                Else
                                    ZS2 = ((MeanA - CS0) / (Length / Math.Sqrt(N1)))
                                End If

                                NewUp = NumericHelpers.MaxDouble(0, ZS2 - OS.LimitMultiplier + CusumUp)
                                NewDown = NumericHelpers.MaxDouble(0, -ZS2 - OS.LimitMultiplier + CusumDown)
                                CusumUp = NewUp
                                CusumDown = NewDown
                                If (NewUp > OS.DecisionInterval) Then
                                    RunLength = X
                                    Exit For
                                End If
                                If (NewDown > OS.DecisionInterval) Then
                                    RunLength = X
                                    Exit For
                                End If
                                If (MeanA > OS.UCL) Then
                                    RunLength = X
                                    Exit For
                                End If
                                If (MeanA < OS.LCL) Then
                                    RunLength = X
                                    Exit For
                                End If
                            Next X
                            OC.RunLength.RunLengthFIRCusumXbar(J) = RunLength
                        Case 5
                            ' EWMA of subgroup means, started at the known or estimated centre; SD
                            ' holds the current EWMA value and PrelimSD the previous one.
                            RunLength = OS.MaxRunLength
                            SD = 0
                            If (OS.CLsSpecBy = 0) Then PrelimSD = OC.MeanLine Else PrelimSD = CS0
                            For X = 1 To OS.MaxRunLength
                                DistributionSampling.GenerateSamples(N1, OS.Sim(1), Y)
                                MeanA = 0

                                For K = 1 To N1
                                    MeanA += Y(K)
                                Next K
                                MeanA /= N1

                                ' Example: SmoothingWeight 0.2, MeanA 12 and a previous value of
                                ' 10 give 10.4.
                                SD = OS.SmoothingWeight * MeanA + (1 - OS.SmoothingWeight) * PrelimSD
                                PrelimSD = SD
                                If (OS.CLsSpecBy = 0) Then
                                    ' The limits widen with X toward their steady-state width.
                                    ' Example: SmoothingWeight 0.2 at X = 1 gives sqrt(0.2 / 1.8 *
                                    ' (1 - 0.64)) = 0.2, so with LimitWidth 3, SD 2 and N1 4 the
                                    ' half width ZS1 is 0.6.
                                    ZS1 = OS.LimitWidth * (OC.SD / Math.Sqrt(N1)) * Math.Sqrt(OS.SmoothingWeight / (2 - OS.SmoothingWeight) * (1 - Math.Pow(1 - OS.SmoothingWeight, 2 * X)))
                                    LCLX = OC.MeanLine - ZS1
                                    UCLX = OC.MeanLine + ZS1
                                Else
                                    ZS1 = OS.LimitWidth * (Length / Math.Sqrt(N1)) * Math.Sqrt(OS.SmoothingWeight / (2 - OS.SmoothingWeight) * (1 - Math.Pow(1 - OS.SmoothingWeight, 2 * X)))
                                    LCLX = CS0 - ZS1
                                    UCLX = CS0 + ZS1
                                End If
                                ' The run signals once the EWMA leaves the band from LCLX to UCLX,
                                ' with the upper side checked first.
                                If (SD > UCLX) Then
                                    RunLength = X
                                    Exit For
                                End If
                                If (SD < LCLX) Then
                                    RunLength = X
                                    Exit For
                                End If
                            Next X
                            OC.RunLength.RunLengthEWMA(J) = RunLength
                        Case Else
                            ' EWMA test plus the Shewhart limits on the raw subgroup mean; the
                            ' EWMA band is checked first in each subgroup.
                            RunLength = OS.MaxRunLength
                            SD = 0
                            If (OS.CLsSpecBy = 0) Then PrelimSD = OC.MeanLine Else PrelimSD = CS0
                            For X = 1 To OS.MaxRunLength
                                DistributionSampling.GenerateSamples(N1, OS.Sim(1), Y)
                                MeanA = 0

                                For K = 1 To N1
                                    MeanA += Y(K)
                                Next K
                                MeanA /= N1

                                SD = OS.SmoothingWeight * MeanA + (1 - OS.SmoothingWeight) * PrelimSD
                                PrelimSD = SD
                                If (OS.CLsSpecBy = 0) Then
                                    ZS1 = OS.LimitWidth * (OC.SD / Math.Sqrt(N1)) * Math.Sqrt(OS.SmoothingWeight / (2 - OS.SmoothingWeight) * (1 - Math.Pow(1 - OS.SmoothingWeight, 2 * X)))
                                    LCLX = OC.MeanLine - ZS1
                                    UCLX = OC.MeanLine + ZS1
                                Else
                                    ZS1 = OS.LimitWidth * (Length / Math.Sqrt(N1)) * Math.Sqrt(OS.SmoothingWeight / (2 - OS.SmoothingWeight) * (1 - Math.Pow(1 - OS.SmoothingWeight, 2 * X)))
                                    LCLX = CS0 - ZS1
                                    UCLX = CS0 + ZS1
                                End If
                                If (SD > UCLX) Then
                                    RunLength = X
                                    Exit For
                                End If
                                If (SD < LCLX) Then
                                    RunLength = X
                                    Exit For
                                End If
                                If (MeanA > OS.UCL) Then
                                    RunLength = X
                                    Exit For
                                End If
                                If (MeanA < OS.LCL) Then
                                    RunLength = X
                                    Exit For
                                End If
                            Next X
                            OC.RunLength.RunLengthEWMAXbar(J) = RunLength
                    End Select
                End If
            Next T
        Next J

    End Sub

    ''' <summary>
    ''' Returns the factor ComputeChartLimits divides into an average range to estimate sigma, and
    ''' ComputeRangeLimits multiplies by sigma to centre the range chart. It uses table entries for
    ''' subgroup sizes 2 to 25, a cubic in ln(Y) for larger sizes, and 0 for sizes of 1 or less, so
    ''' callers that divide by it need Y of at least 2.
    ''' </summary>
    Public Function LookupRangeFactor(ByRef Y As Integer) As Double

        Dim Result As Double
        Dim X1 As Double
        ' The table is rebuilt from ConstantKeyValue on every call; entries 0 and 1 are
        ' placeholders that the size test below never reads.
        Dim Xs(25) As Double
        Xs(0) = 0
        Xs(1) = 0
        Xs(2) = ConstantTable2.ConstantKeyValue(522)
        Xs(3) = ConstantTable2.ConstantKeyValue(523)
        Xs(4) = ConstantTable2.ConstantKeyValue(524)
        Xs(5) = ConstantTable2.ConstantKeyValue(525)
        Xs(6) = ConstantTable2.ConstantKeyValue(526)
        Xs(7) = ConstantTable2.ConstantKeyValue(527)
        Xs(8) = ConstantTable2.ConstantKeyValue(528)
        Xs(9) = ConstantTable2.ConstantKeyValue(529)
        Xs(10) = ConstantTable2.ConstantKeyValue(530)
        Xs(11) = ConstantTable2.ConstantKeyValue(531)
        Xs(12) = ConstantTable2.ConstantKeyValue(532)
        Xs(13) = ConstantTable2.ConstantKeyValue(533)
        Xs(14) = ConstantTable2.ConstantKeyValue(534)
        Xs(15) = ConstantTable2.ConstantKeyValue(535)
        Xs(16) = ConstantTable2.ConstantKeyValue(536)
        Xs(17) = ConstantTable2.ConstantKeyValue(537)
        Xs(18) = ConstantTable2.ConstantKeyValue(538)
        Xs(19) = ConstantTable2.ConstantKeyValue(539)
        Xs(20) = ConstantTable2.ConstantKeyValue(540)
        Xs(21) = ConstantTable2.ConstantKeyValue(541)
        Xs(22) = ConstantTable2.ConstantKeyValue(542)
        Xs(23) = ConstantTable2.ConstantKeyValue(543)
        Xs(24) = ConstantTable2.ConstantKeyValue(544)
        Xs(25) = ConstantTable2.ConstantKeyValue(545)

        'if y < 26 use array else use regression line
        If Not (Y > 25) And (Y > 1) Then
            Result = Xs(Y)
        ElseIf (Y > 25) Then
            X1 = Math.Log(Y)
            ' Example: Y = 30 uses X1 = ln 30, about 3.401, in the polynomial.
            Result = ConstantTable2.ConstantKeyValue(546) + ConstantTable2.ConstantKeyValue(547) * X1 + ConstantTable2.ConstantKeyValue(548) * X1 * X1 + ConstantTable2.ConstantKeyValue(549) * X1 * X1 * X1
        Else
            Result = 0
        End If
        Return Result
    End Function

    ''' <summary>
    ''' For each of the seven mean-based tests that was active on entry, searches grid row 6 (the
    ''' subgroup size) for a value at which the run-length summary falls below OC.Power. It stores
    ''' that size, the summary and its bounds in OC.RunLength. Each evaluation writes the candidate
    ''' into CD(6, Qq), then runs LoadChartParameters, ComputeChartLimits and
    ''' ComputeRunLengthSummary in that order. alpha caps the growing size, and Stat reports how the
    ''' first phase ended.
    ''' </summary>
    Public Sub SearchRunLengthTrials(ByRef OC As ControlChartType, ByRef OS As ControlChartSimType, ByRef CD(,) As Double, ByVal alpha As Double, ByVal Qq As Integer, ByRef PF As PASS_2025.PanelFrm, ByRef Stat As Integer)

        ' ###=========================================================================
        ' ###  ROUTINE CONTROLCHARTSEARCHN computes  the n satisfying a Control Chart
        ' ###  project using the search method
        ' ###=========================================================================
        Dim I As Integer
        Dim RunLengthD As Double
        Dim RunLengthLoD As Double
        Dim RunLengthHiD As Double
        Dim NNameD As Integer

        Dim L1 As Integer, L2 As Integer
        Dim N1 As Integer, Temp As Integer, Index As Integer, Delta As Integer
        Dim Delta2 As Double

        ' Saves the caller's flags, because each pass below replaces OS.TestActive with one where
        ' only the current test is on; the saved set is restored at the end.
        Dim TestActive(OS.NumTests) As Integer
        With OS
            For I = 0 To .NumTests
                TestActive(I) = .TestActive(I)
            Next
        End With

        For I = 0 To 6

            ReDim OS.TestActive(OS.NumTests)
            OS.TestActive(I) = 1

            ' Tests inactive on entry skip the search but still pass through StoreResults, which
            ' writes whatever RunLengthD, its bounds and Delta2 hold at that point.
            If ((TestActive(I)) <> (0)) Then Temp = (0) Else Temp = (1)
            If ((Temp) <> (0)) Then GoTo StoreResults
            ' Cap for the doubling phase: once the size exceeds it while the summary is still
            ' above target, Stat becomes 2 and phase 1 stops.
            N1 = CInt(alpha)

            Delta = (0)
            ' Starting size comes from ConstantKeyValue(59); Delta counts evaluations, and Index
            ' flags the last bisection pass.
            Delta2 = ConstantTable2.ConstantKeyValue(59)
            Index = (0)
            Stat = (0)

            ' Phase 1 doubles the size while the summary is above target. Once the summary is at
            ' or below target, it steps back by half the size after the first evaluation, or by
            ' Delta2 / ConstantKeyValue(50) after later ones, and passes that step to phase 2.
            Do
                Delta += (1)
                CD(6, Qq) = Delta2
                LoadChartParameters(L1, L2, Qq, OC, CD, OS)
                ComputeChartLimits(OC, OS, PF)
                ComputeRunLengthSummary(I, OC, OS, RunLengthD, RunLengthLoD, RunLengthHiD)

                If ((RunLengthD) > OC.Power) Then
                    ' The doubling below also runs on the pass that sets Stat to 2.
                    If ((Delta2) > N1) Then Stat = (2)
                    Delta2 += Delta2
                Else
                    If ((Delta) = (1)) Then
                        NNameD = CInt(Delta2 / 2)
                    Else
                        NNameD = CInt(Delta2 / ConstantTable2.ConstantKeyValue(50))
                    End If
                    Delta2 -= NNameD
                    Stat = (1)
                End If
            Loop While ((Stat) <= (0))

            ' Phase 2 is a bisection. Each pass evaluates Delta2, halves the step with CInt, and
            ' moves down when the summary is below target or up otherwise. Index becomes 1 on the
            ' pass that starts with a step of 1, making it the last pass. Its halved step is
            ' CInt(0.5) = 0 under banker's rounding, which leaves Delta2 at the size just
            ' evaluated.
            If ((Stat) = (1)) Then
                Do
                    Delta += (1)
                    If (NNameD = 1) Then Index = 1
                    CD(6, Qq) = Delta2
                    LoadChartParameters(L1, L2, Qq, OC, CD, OS)
                    ComputeChartLimits(OC, OS, PF)
                    ComputeRunLengthSummary(I, OC, OS, RunLengthD, RunLengthLoD, RunLengthHiD)
                    ' Example: starting at 8 with a step of 8, the steps become 4, 2, 1 and then
                    ' 0, so outcomes of above, above, below visit sizes 8, 12, 14 and 13.
                    NNameD = CInt(NNameD / 2)
                    If (RunLengthD < OC.Power) Then
                        Delta2 -= NNameD
                    Else
                        Delta2 += NNameD
                    End If
                Loop While (Index <= 0)
            End If

            ' Phase 3: if the last size evaluated is still above target, the size rises by 1 until
            ' the summary falls below target, so the stored size is the first one found under it.
            If (Index = 1) AndAlso (RunLengthD > OC.Power) Then
                Do
                    Delta += (1)
                    Delta2 += 1
                    CD(6, Qq) = Delta2
                    LoadChartParameters(L1, L2, Qq, OC, CD, OS)
                    ComputeChartLimits(OC, OS, PF)
                    ComputeRunLengthSummary(I, OC, OS, RunLengthD, RunLengthLoD, RunLengthHiD)
                Loop Until (RunLengthD < OC.Power)
            End If

StoreResults:
            Select Case I
                Case 0
                    OC.RunLength.RunLengthTrialXbar = RunLengthD
                    OC.RunLength.RunLengthTrialXbarLo = RunLengthLoD
                    OC.RunLength.RunLengthTrialXbarHi = RunLengthHiD
                    OC.RunLength.NXbar = Delta2
                Case 1
                    OC.RunLength.RunLengthTrialCusum = RunLengthD
                    OC.RunLength.RunLengthTrialCusumLo = RunLengthLoD
                    OC.RunLength.RunLengthTrialCusumHi = RunLengthHiD
                    OC.RunLength.NCusum = Delta2
                Case 2
                    OC.RunLength.RunLengthTrialCusumXbar = RunLengthD
                    OC.RunLength.RunLengthTrialCusumXbarLo = RunLengthLoD
                    OC.RunLength.RunLengthTrialCusumXbarHi = RunLengthHiD
                    OC.RunLength.NCusumXbar = Delta2
                Case 3
                    OC.RunLength.RunLengthTrialFIRCusum = RunLengthD
                    OC.RunLength.RunLengthTrialFIRCusumLo = RunLengthLoD
                    OC.RunLength.RunLengthTrialFIRCusumHi = RunLengthHiD
                    OC.RunLength.NFIRCusum = Delta2
                Case 4
                    OC.RunLength.RunLengthTrialFIRCusumXbar = RunLengthD
                    OC.RunLength.RunLengthTrialFIRCusumXbarLo = RunLengthLoD
                    OC.RunLength.RunLengthTrialFIRCusumXbarHi = RunLengthHiD
                    OC.RunLength.NFIRCusumXbar = Delta2
                Case 5
                    OC.RunLength.RunLengthTrialEWMA = RunLengthD
                    OC.RunLength.RunLengthTrialEWMALo = RunLengthLoD
                    OC.RunLength.RunLengthTrialEWMAHi = RunLengthHiD
                    OC.RunLength.NEWMA = Delta2
                Case Else
                    OC.RunLength.RunLengthTrialEWMAXbar = RunLengthD
                    OC.RunLength.RunLengthTrialEWMAXbarLo = RunLengthLoD
                    OC.RunLength.RunLengthTrialEWMAXbarHi = RunLengthHiD
                    OC.RunLength.NEWMAXbar = Delta2
            End Select

        Next I

        ' Restores the caller's flags, so later routines see the original selection of tests.
        ReDim OS.TestActive(OS.NumTests)
        For I = 0 To OS.NumTests
            OS.TestActive(I) = TestActive(I)
        Next

    End Sub

    ''' <summary>
    ''' Copies the stored bounds for test X into VT. In mode 5, the Lo and Hi bounds of both
    ''' percentiles go to VT(1) to VT(4); otherwise the Lo and Hi trial bounds from the search go to
    ''' VT(1) and VT(2). VT must already reach index 4 or 2 respectively, and index 0 is never
    ''' written. X follows the run-length test numbering, with any value above 5 mapping to EWMA
    ''' plus Shewhart.
    ''' </summary>
    Public Sub CopyPercentileValues(ByVal X As Integer, ByRef OC As RunLengthHoldType, ByRef VT As Double(), ByRef OS As ControlChartSimType)

        If ((OS.SolveFor) = (5)) Then
            Select Case X
                Case 0
                    VT(1) = (OC.PercentileValXbarLo1)
                    VT(2) = (OC.PercentileValXbarHi1)
                    VT(3) = (OC.PercentileValXbarLo2)
                    VT(4) = (OC.PercentileValXbarHi2)
                Case 1
                    VT(1) = (OC.PercentileValCusumLo1)
                    VT(2) = (OC.PercentileValCusumHi1)
                    VT(3) = (OC.PercentileValCusumLo2)
                    VT(4) = (OC.PercentileValCusumHi2)
                Case 2
                    VT(1) = (OC.PercentileValCusumXbarLo1)
                    VT(2) = (OC.PercentileValCusumXbarHi1)
                    VT(3) = (OC.PercentileValCusumXbarLo2)
                    VT(4) = (OC.PercentileValCusumXbarHi2)
                Case 3
                    VT(1) = (OC.PercentileValFIRCusumLo1)
                    VT(2) = (OC.PercentileValFIRCusumHi1)
                    VT(3) = (OC.PercentileValFIRCusumLo2)
                    VT(4) = (OC.PercentileValFIRCusumHi2)
                Case 4
                    VT(1) = (OC.PercentileValFIRCusumXbarLo1)
                    VT(2) = (OC.PercentileValFIRCusumXbarHi1)
                    VT(3) = (OC.PercentileValFIRCusumXbarLo2)
                    VT(4) = (OC.PercentileValFIRCusumXbarHi2)
                Case 5
                    VT(1) = (OC.PercentileValEWMALo1)
                    VT(2) = (OC.PercentileValEWMAHi1)
                    VT(3) = (OC.PercentileValEWMALo2)
                    VT(4) = (OC.PercentileValEWMAHi2)
                Case Else
                    VT(1) = (OC.PercentileValEWMAXbarLo1)
                    VT(2) = (OC.PercentileValEWMAXbarHi1)
                    VT(3) = (OC.PercentileValEWMAXbarLo2)
                    VT(4) = (OC.PercentileValEWMAXbarHi2)
            End Select
        Else
            Select Case X
                Case 0
                    VT(1) = (OC.RunLengthTrialXbarLo)
                    VT(2) = (OC.RunLengthTrialXbarHi)
                Case 1
                    VT(1) = (OC.RunLengthTrialCusumLo)
                    VT(2) = (OC.RunLengthTrialCusumHi)
                Case 2
                    VT(1) = (OC.RunLengthTrialCusumXbarLo)
                    VT(2) = (OC.RunLengthTrialCusumXbarHi)
                Case 3
                    VT(1) = (OC.RunLengthTrialFIRCusumLo)
                    VT(2) = (OC.RunLengthTrialFIRCusumHi)
                Case 4
                    VT(1) = (OC.RunLengthTrialFIRCusumXbarLo)
                    VT(2) = (OC.RunLengthTrialFIRCusumXbarHi)
                Case 5
                    VT(1) = (OC.RunLengthTrialEWMALo)
                    VT(2) = (OC.RunLengthTrialEWMAHi)
                Case Else
                    VT(1) = (OC.RunLengthTrialEWMAXbarLo)
                    VT(2) = (OC.RunLengthTrialEWMAXbarHi)
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Counterpart of ComputeChartLimits for spread charts: test 0 monitors subgroup range, test 1
    ''' the subgroup SD against moment-based limits, and test 2 the subgroup SD against chi-square
    ''' probability limits. Limits are set once from the known SD, or rebuilt in each simulation
    ''' from NComb preliminary subgroups of Sim(0). Each active test then draws subgroups from
    ''' Sim(1) until one falls outside its limits or MaxRunLength is reached. SearchRSRunLengths
    ''' calls it after LoadChartParameters.
    ''' </summary>
    Public Sub ComputeRangeLimits(ByRef OC As ControlChartType, ByRef OS As ControlChartSimType, ByRef PF As PASS_2025.PanelFrm)

        Dim Tmp() As Double = Nothing, Y() As Double = Nothing
        Dim N1 As Integer = CInt(OC.N1)
        Dim Sims As Integer
        Dim T As Integer
        Dim Q As Double
        Dim RunLength As Integer
        Dim X As Integer, J As Integer, K As Integer, L As Integer
        Dim MeanA As Double, Min As Double, Max As Double, Avg As Double
        Dim MeanX As Double, SumR As Double, SumS As Double, SD1 As Double
        Dim rMin As Double, rMax As Double, ZS1 As Double
        Dim D2 As Double, D3 As Double, C4 As Double, Divisor As Double
        Dim B31 As Double, B32 As Double
        Dim Expected As Double, NTemp As Double
        Dim Rs As Double, Zres As Double
        Dim NComb As Integer

        With OC

            ' In mode 5 all three arrays are allocated; otherwise only active tests get fresh
            ' arrays.
            If ((OS.SolveFor) = (5)) Then
                ReDim .RunLength.RunLengthR(OS.Sim(1).SampleCount)
                ReDim .RunLength.RunLengthS(OS.Sim(1).SampleCount)
                ReDim .RunLength.RunLengthSProb(OS.Sim(1).SampleCount)
            Else
                If ((OS.TestActive(0)) <> (0)) Then Sims = (0) Else Sims = (1)
                If ((Sims) = (0)) Then ReDim .RunLength.RunLengthR(OS.Sim(1).SampleCount)
                If ((OS.TestActive(1)) <> (0)) Then Sims = (0) Else Sims = (1)
                If ((Sims) = (0)) Then ReDim .RunLength.RunLengthS(OS.Sim(1).SampleCount)
                If ((OS.TestActive(2)) <> (0)) Then Sims = (0) Else Sims = (1)
                If ((Sims) = (0)) Then ReDim .RunLength.RunLengthSProb(OS.Sim(1).SampleCount)
            End If

        End With

        ' Q is the limit multiplier and Rs the single-tail probability for the probability limits.
        ' With a z value, the tail is 1 - Phi(|z|) whichever TwoorOne holds. Example: ZorProb 3
        ' with ZorP 0 gives Q 3 and Rs of about 0.00135.
        If (OS.ZorP = 0) Then
            If (OS.TwoorOne = 0) Then
                Q = OC.ZorProb
                Expected = System.Math.Abs(OC.ZorProb)
                Rs = 1 - ApproximationMath.StandardNormalCdf(Expected)
            Else
                Q = OC.ZorProb
                Expected = System.Math.Abs(OC.ZorProb)
                Rs = 1 - ApproximationMath.StandardNormalCdf(Expected)
            End If
        ElseIf (OS.TwoorOne = 0) Then
            ' Example: a two-sided probability of 0.0027 gives Rs 0.00135 and Q of about 3;
            ' one-sided, 0.0027 is used directly, giving Rs 0.0027 and Q of about 2.78.
            Expected = OC.ZorProb / 2
            Q = Math.Abs(ApproximationMath.StandardNormalQuantile(Expected))
            Rs = OC.ZorProb / 2
        Else
            Q = Math.Abs(ApproximationMath.StandardNormalQuantile(OC.ZorProb))
            Rs = OC.ZorProb
        End If

        If (OS.CLsSpecBy = 0) Then

            If ((OS.TestActive(0)) <> (0)) Then Sims = (0) Else Sims = (1)
            If ((Sims) = (0)) Then
                ' Known-SD range limits are centred on D2 * SD, with spread D3 * SD. Example: SD
                ' 1, D2 2.3, D3 0.86 and Q 3 give UCLR 4.88 and LCLR -0.28; a negative lower limit
                ' is never crossed, because a range is never below 0.
                D2 = LookupRangeFactor(N1)
                D3 = LookupStdDevFactor(N1)
                OS.UCLR = D2 * OC.SD + Q * D3 * OC.SD
                If (OS.TwoorOne = 0) Then
                    OS.LCLR = D2 * OC.SD - Q * D3 * OC.SD
                Else
                    ' One-sided: a lower limit of 0 can never be undercut by a range or an SD, so
                    ' only the upper limit signals.
                    OS.LCLR = 0
                End If
            End If

            If ((OS.TestActive(1)) <> (0)) Then Sims = (0) Else Sims = (1)
            If ((Sims) = (0)) Then
                Expected = N1
                C4 = ApproximationMath.ControlChartC4(Expected)
                N1 = CInt(Expected)
                ' SD chart centred on C4 * SD, with spread SD * sqrt(1 - C4^2). Example: C4 0.94,
                ' SD 1 and Q 3 give UCLS of about 1.964 and LCLS of about -0.084.
                OS.UCLS = C4 * OC.SD + Q * OC.SD * Math.Sqrt(1 - Math.Pow(C4, 2))
                If (OS.TwoorOne = 0) Then
                    OS.LCLS = C4 * OC.SD - Q * OC.SD * Math.Sqrt(1 - Math.Pow(C4, 2))
                Else
                    OS.LCLS = 0
                End If
            End If

            If ((OS.TestActive(2)) <> (0)) Then Sims = (0) Else Sims = (1)
            If ((Sims) = (0)) Then
                ' Probability limits use the chi-square quantiles at 1 - Rs and at Rs on N1 - 1
                ' degrees of freedom, scaled by SD / sqrt(N1 - 1). Example: a quantile of 16 on 4
                ' degrees of freedom with SD 1 gives UCLSProb = sqrt(4) = 2.
                Expected = 1 - Rs
                NTemp = N1 - 1
                B31 = ApproximationMath.ChiSquareInverseCdf(Expected, NTemp)
                NTemp = N1 - 1
                B32 = ApproximationMath.ChiSquareInverseCdf(Rs, NTemp)
                OS.UCLSProb = OC.SD * Math.Sqrt(B31 / (N1 - 1))
                If (OS.TwoorOne = 0) Then
                    OS.LCLSProb = OC.SD * Math.Sqrt(B32 / (N1 - 1))
                Else
                    OS.LCLSProb = 0
                End If
            End If
        End If

        ' NComb, the preliminary subgroup count, is set only when CLsSpecBy is 1.
        If ((OS.CLsSpecBy) = (1)) Then NComb = CInt(OC.NPrelim)

        For J = 1 To OS.Sim(1).SampleCount
            If (J Mod ConstantTable2.ConstantHashValue(32) = 0) Then
                'update screen
                With PF
                    RichTextFormatter.InsertTaggedText(.RichTextBox_Notes, "Simulation #" & CStr(J) & "Out of " & CStr(OS.Sim(1).SampleCount) & " Using N=" & CStr(N1))
                End With
                WindowHelpers.HighlightSelectionRed()
            End If

            ' Each active chart draws its own NComb preliminary subgroups, so within one
            ' simulation the three estimated limit sets rest on different data.
            If ((OS.CLsSpecBy) <> (0)) Then Sims = (0) Else Sims = (1)
            If ((Sims) = (0)) Then
                If ((OS.TestActive(0)) <> (0)) Then Sims = (0) Else Sims = (1)
                If ((Sims) = (0)) Then
                    SumR = 0
                    For L = 1 To NComb
                        DistributionSampling.GenerateSamples(N1, OS.Sim(0), Tmp)
                        rMin = Tmp(1)
                        rMax = Tmp(1)
                        For K = 1 To N1
                            If (Tmp(K) < rMin) Then rMin = Tmp(K)
                            If (Tmp(K) > rMax) Then rMax = Tmp(K)
                        Next K
                        ZS1 = rMax - rMin
                        SumR += ZS1
                    Next L
                    SumR /= NComb

                    D2 = LookupRangeFactor(N1)
                    ' Divisor is the sigma estimate from the average range; the limits centre on
                    ' the average range itself and spread by D3 times that estimate.
                    Divisor = SumR / D2
                    D3 = LookupStdDevFactor(N1)
                    OS.UCLR = SumR + Q * D3 * Divisor
                    If (OS.TwoorOne = 0) Then
                        OS.LCLR = SumR - Q * D3 * Divisor
                    Else
                        OS.LCLR = 0
                    End If
                End If

                If ((OS.TestActive(1)) <> (0)) Then Sims = (0) Else Sims = (1)
                If ((Sims) = (0)) Then
                    SumS = 0
                    For L = 1 To NComb
                        DistributionSampling.GenerateSamples(N1, OS.Sim(0), Tmp)

                        MeanX = 0
                        For K = 1 To N1
                            MeanX += Tmp(K)
                        Next K
                        MeanX /= N1

                        SD1 = 0
                        For K = 1 To N1
                            SD1 += Math.Pow((Tmp(K) - MeanX), 2)
                        Next K

                        SD1 = Math.Sqrt(SD1 / (N1 - 1))
                        SumS += SD1
                    Next L

                    SumS /= NComb

                    NTemp = N1
                    C4 = ApproximationMath.ControlChartC4(NTemp)
                    N1 = CInt(NTemp)
                    ' Divisor is the sigma estimate from the average SD, while UCLS and LCLS
                    ' centre on the average SD itself.
                    Divisor = SumS / C4
                    OS.UCLS = SumS + Q * Divisor * Math.Sqrt(1 - Math.Pow(C4, 2))

                    If (OS.TwoorOne = 0) Then
                        OS.LCLS = SumS - Q * Divisor * Math.Sqrt(1 - Math.Pow(C4, 2))
                    Else
                        OS.LCLS = 0
                    End If
                End If

                If ((OS.TestActive(2)) <> (0)) Then Sims = (0) Else Sims = (1)
                If ((Sims) = (0)) Then
                    SumS = 0

                    For L = 1 To NComb
                        DistributionSampling.GenerateSamples(N1, OS.Sim(0), Tmp)
                        MeanX = 0
                        For K = 1 To N1
                            MeanX += Tmp(K)
                        Next K
                        MeanX /= N1
                        SD1 = 0
                        For K = 1 To N1
                            SD1 += Math.Pow((Tmp(K) - MeanX), 2)
                        Next K

                        SD1 = Math.Sqrt(SD1 / (N1 - 1))
                        SumS += SD1
                    Next L
                    SumS /= NComb

                    NTemp = N1
                    C4 = ApproximationMath.ControlChartC4(NTemp)
                    N1 = CInt(NTemp)
                    ' Same chi-square limits as the known case, with the estimated sigma in place
                    ' of SD.
                    Divisor = SumS / C4
                    NTemp = 1 - Rs
                    Expected = N1 - 1
                    B31 = ApproximationMath.ChiSquareInverseCdf(NTemp, Expected)
                    Expected = N1 - 1
                    B32 = ApproximationMath.ChiSquareInverseCdf(Rs, Expected)
                    OS.UCLSProb = Divisor * Math.Sqrt(B31 / (N1 - 1))

                    If (OS.TwoorOne = 0) Then
                        OS.LCLSProb = Divisor * Math.Sqrt(B32 / (N1 - 1))
                    Else
                        OS.LCLSProb = 0
                    End If
                End If
            End If

            ' Same test loop shape as ComputeChartLimits: T 0 is the range test, 1 the SD test,
            ' and anything higher the probability-limit SD test.
            For T = 0 To OS.NumTests - 1

                If ((OS.TestActive(T)) <> (0)) Then Sims = (0) Else Sims = (1)
                If ((Sims) = (0)) Then

                    Select Case T

                        Case 0
                            ' Preset to the cap, so a run that never signals records MaxRunLength.
                            RunLength = OS.MaxRunLength

                            For X = 1 To OS.MaxRunLength
                                DistributionSampling.GenerateSamples(N1, OS.Sim(1), Y)
                                Min = Y(1)
                                Max = Y(1)
                                For K = 1 To N1
                                    If ((Y(K) < Min)) Then
                                        Min = Y(K)
                                    End If

                                    If (((Y(K) > Max))) Then
                                        Max = Y(K)
                                    End If

                                Next K

                                ' The subgroup range is compared with UCLR first, then with LCLR.
                                Zres = Max - Min
                                If (((Zres > OS.UCLR))) Then
                                    RunLength = X
                                    Exit For
                                End If

                                If ((Zres < OS.LCLR)) Then
                                    RunLength = X
                                    Exit For
                                End If
                            Next X
                            OC.RunLength.RunLengthR(J) = RunLength

                        Case 1
                            RunLength = OS.MaxRunLength

                            For X = 1 To OS.MaxRunLength
                                DistributionSampling.GenerateSamples(N1, OS.Sim(1), Y)
                                MeanA = 0
                                For K = 1 To N1
                                    MeanA += Y(K)
                                Next K
                                MeanA /= N1
                                Avg = 0
                                For K = 1 To N1
                                    Avg += Math.Pow((Y(K) - MeanA), 2)
                                Next K
                                ' Subgroup sample SD with divisor N1 - 1, the same statistic used
                                ' to build the estimated limits.
                                Avg = Math.Sqrt(Avg / (N1 - 1))

                                If ((Avg > OS.UCLS)) Then
                                    RunLength = X
                                    Exit For
                                End If

                                If ((Avg < OS.LCLS)) Then
                                    RunLength = X
                                    Exit For
                                End If
                            Next X
                            OC.RunLength.RunLengthS(J) = RunLength
                        Case Else
                            RunLength = OS.MaxRunLength
                            For X = 1 To OS.MaxRunLength
                                DistributionSampling.GenerateSamples(N1, OS.Sim(1), Y)
                                'ESTIMATE N
                                MeanA = 0
                                For K = 1 To N1
                                    MeanA += Y(K)
                                Next K
                                MeanA /= N1
                                'ESTIMATE SD
                                Avg = 0
                                For K = 1 To N1
                                    Avg += Math.Pow((Y(K) - MeanA), 2)
                                Next K
                                Avg = Math.Sqrt(Avg / (N1 - 1))

                                ' Same SD statistic as test 1, compared against the chi-square
                                ' probability limits instead.
                                If ((Avg > OS.UCLSProb)) Then
                                    RunLength = X
                                    Exit For
                                End If

                                If ((Avg < OS.LCLSProb)) Then
                                    RunLength = X
                                    Exit For
                                End If
                            Next X
                            OC.RunLength.RunLengthSProb(J) = RunLength
                    End Select
                End If
            Next T

        Next J
    End Sub

    ''' <summary>
    ''' Runs the same three-phase search as SearchRunLengthTrials over the three spread tests, using
    ''' ComputeRangeLimits and ComputeRSRunLengthSummary in place of the mean-based routines. The
    ''' size reached, the last summary and its bounds go to the R, S and SProb fields.
    ''' </summary>
    Public Sub SearchRSRunLengths(ByRef OC As ControlChartType, ByRef OS As ControlChartSimType, ByRef CD(,) As Double, ByVal alpha As Double, ByVal Qq As Integer, ByRef PF As PASS_2025.PanelFrm, ByRef Stat As Integer)

        ' ###=========================================================================
        ' ###  ROUTINE CONTROLCHARTSEARCHN computes  the n satisfying a Control Chart
        ' ###  project using the search method
        ' ###=========================================================================
        Dim I As Integer
        Dim RunLengthD As Double
        Dim RunLengthLoD As Double
        Dim RunLengthHiD As Double
        Dim NNameD As Integer

        Dim L1 As Integer, L2 As Integer
        Dim N1 As Integer, Temp As Integer, Index As Integer, Delta As Integer
        Dim Delta2 As Double
        ' Copy of the caller's flags, restored after the loop, since each pass leaves only the
        ' current test active.
        Dim TestActive(OS.NumTests) As Integer

        With OS
            For I = 0 To .NumTests
                TestActive(I) = .TestActive(I)
            Next
        End With

        ' Only tests 0 to 2 exist for the spread charts.
        For I = 0 To (2)

            ReDim OS.TestActive(OS.NumTests)
            OS.TestActive((I)) = (1)
            If ((TestActive(I)) <> (0)) Then Temp = (0) Else Temp = (1)
            ' Tests inactive on entry jump to StoreResults without a search, storing whatever the
            ' working variables hold.
            If ((Temp) <> (0)) Then GoTo StoreResults
            N1 = CInt(alpha)

            Delta = (0)
            Delta2 = ConstantTable2.ConstantKeyValue(59)
            Index = (0)
            Stat = (0)

            ' Phase 1 doubles the size while the summary is above target, then steps back and
            ' hands the step to the bisection.
            Do
                Delta += (1)
                CD(6, Qq) = Delta2
                LoadChartParameters(L1, L2, Qq, OC, CD, OS)
                ComputeRangeLimits(OC, OS, PF)
                ComputeRSRunLengthSummary(I, OC, OS, RunLengthD, RunLengthLoD, RunLengthHiD)

                If ((RunLengthD > OC.Power)) Then
                    If ((Delta2 > N1)) Then Stat = (2)
                    Delta2 += Delta2
                Else
                    If ((Delta = 1)) Then
                        NNameD = CInt(Delta2 / 2)
                    Else
                        NNameD = CInt(Delta2 / ConstantTable2.ConstantKeyValue(50))
                    End If

                    Delta2 -= NNameD
                    Stat = (1)
                End If
            Loop While ((Stat) <= (0))

            If ((Stat) = (1)) Then
                ' Phase 2 bisection: the step halves each pass, and the pass that starts with a
                ' step of 1 is the last, leaving Delta2 at the size just evaluated.
                Do
                    Delta += (1)
                    If (NNameD = 1) Then Index = 1
                    CD(6, Qq) = Delta2
                    LoadChartParameters(L1, L2, Qq, OC, CD, OS)
                    ComputeRangeLimits(OC, OS, PF)
                    ComputeRSRunLengthSummary(I, OC, OS, RunLengthD, RunLengthLoD, RunLengthHiD)
                    NNameD = CInt(NNameD / 2)
                    If (RunLengthD < OC.Power) Then
                        Delta2 -= NNameD
                    Else
                        Delta2 += NNameD
                    End If
                Loop While (Index <= 0)
            End If

            ' Phase 3 raises the size by 1 until the summary falls below target.
            If (Index = 1) AndAlso (RunLengthD > OC.Power) Then
                Do
                    Delta += (1)
                    Delta2 += 1
                    CD(6, Qq) = (Delta2)
                    LoadChartParameters(L1, L2, Qq, OC, CD, OS)
                    ComputeRangeLimits(OC, OS, PF)
                    ComputeRSRunLengthSummary(I, OC, OS, RunLengthD, RunLengthLoD, RunLengthHiD)
                Loop Until (RunLengthD < OC.Power)
            End If

StoreResults:
            Select Case I
                Case 0
                    OC.RunLength.RunLengthTrialR = (RunLengthD)
                    OC.RunLength.RunLengthTrialRLo = (RunLengthLoD)
                    OC.RunLength.RunLengthTrialRHi = (RunLengthHiD)
                    OC.RunLength.NR = (Delta2)
                Case 1
                    OC.RunLength.RunLengthTrialS = RunLengthD
                    OC.RunLength.RunLengthTrialSLo = RunLengthLoD
                    OC.RunLength.RunLengthTrialSHi = RunLengthHiD
                    OC.RunLength.NS = Delta2
                Case Else
                    OC.RunLength.RunLengthTrialSProb = RunLengthD
                    OC.RunLength.RunLengthTrialSProbLo = RunLengthLoD
                    OC.RunLength.RunLengthTrialSProbHi = RunLengthHiD
                    OC.RunLength.NSProb = Delta2
            End Select

        Next I

        ' Restores the caller's TestActive flags.
        ReDim OS.TestActive(OS.NumTests)
        For I = 0 To OS.NumTests
            OS.TestActive(I) = TestActive(I)
        Next I

    End Sub

    ''' <summary>
    ''' Same as CopyPercentileValues for the range, SD and probability-SD tests; any X above 1 maps
    ''' to the probability-SD fields, and VT must reach index 4 in mode 5 or index 2 otherwise.
    ''' </summary>
    Public Sub CopyRSPercentileValues(ByVal X As Integer, ByRef OC As RunLengthHoldType, ByRef VT As Double(), ByRef OS As ControlChartSimType)

        If ((OS.SolveFor) = (5)) Then
            Select Case X
                Case 0
                    VT((1)) = (OC.PercentileValRLo1)
                    VT((2)) = (OC.PercentileValRHi1)
                    VT((3)) = (OC.PercentileValRLo2)
                    VT((4)) = (OC.PercentileValRHi2)
                Case 1
                    VT((1)) = (OC.PercentileValSLo1)
                    VT((2)) = (OC.PercentileValSHi1)
                    VT((3)) = (OC.PercentileValSLo2)
                    VT((4)) = (OC.PercentileValSHi2)
                Case Else
                    VT((1)) = (OC.PercentileValSProbLo1)
                    VT((2)) = (OC.PercentileValSProbHi1)
                    VT((3)) = (OC.PercentileValSProbLo2)
                    VT((4)) = (OC.PercentileValSProbHi2)
            End Select
        Else
            Select Case X
                Case 0
                    VT((1)) = (OC.RunLengthTrialRLo)
                    VT((2)) = (OC.RunLengthTrialRHi)

                Case 1
                    VT((1)) = (OC.RunLengthTrialSLo)
                    VT((2)) = (OC.RunLengthTrialSHi)

                Case Else
                    VT((1)) = (OC.RunLengthTrialSProbLo)
                    VT((2)) = (OC.RunLengthTrialSProbHi)
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Returns the factor ComputeRangeLimits multiplies by sigma and Q to set the spread of the
    ''' range limits. It uses table entries for subgroup sizes 2 to 25 and Exp(a - b * ln Y) for
    ''' larger sizes, which equals e^a times Y to the power -b, and returns 0 for sizes of 1 or
    ''' less.
    ''' </summary>
    Public Function LookupStdDevFactor(ByRef Y As Integer) As Double

        Dim Result As Double
        ' Rebuilt on each call; entries 0 and 1 are never read, because of the size test below.
        Dim Xs(25) As Double
        Xs(0) = 0
        Xs(1) = 0
        Xs(2) = ConstantTable2.ConstantKeyValue(550)
        Xs(3) = ConstantTable2.ConstantKeyValue(551)
        Xs(4) = ConstantTable2.ConstantKeyValue(552)
        Xs(5) = ConstantTable2.ConstantKeyValue(553)
        Xs(6) = ConstantTable2.ConstantKeyValue(554)
        Xs(7) = ConstantTable2.ConstantKeyValue(555)
        Xs(8) = ConstantTable2.ConstantKeyValue(556)
        Xs(9) = ConstantTable2.ConstantKeyValue(557)
        Xs(10) = ConstantTable2.ConstantKeyValue(558)
        Xs(11) = ConstantTable2.ConstantKeyValue(559)
        Xs(12) = ConstantTable2.ConstantKeyValue(560)
        Xs(13) = ConstantTable2.ConstantKeyValue(561)
        Xs(14) = ConstantTable2.ConstantKeyValue(562)
        Xs(15) = ConstantTable2.ConstantKeyValue(563)
        Xs(16) = ConstantTable2.ConstantKeyValue(142)
        Xs(17) = ConstantTable2.ConstantKeyValue(564)
        Xs(18) = ConstantTable2.ConstantKeyValue(565)
        Xs(19) = ConstantTable2.ConstantKeyValue(566)
        Xs(20) = ConstantTable2.ConstantKeyValue(567)
        Xs(21) = ConstantTable2.ConstantKeyValue(568)
        Xs(22) = ConstantTable2.ConstantKeyValue(569)
        Xs(23) = ConstantTable2.ConstantKeyValue(570)
        Xs(24) = ConstantTable2.ConstantKeyValue(571)
        Xs(25) = ConstantTable2.ConstantKeyValue(572)

        'if y < 26 use array else use regression line
        If Not (Y > 25) And (Y > 1) Then
            Result = Xs(Y)
        ElseIf (Y > 25) Then
            ' Example: Y = 36 puts ln 36, about 3.584, into the exponent.
            Result = Math.Exp(ConstantTable2.ConstantKeyValue(573) - ConstantTable2.ConstantKeyValue(574) * Math.Log(Y))
        Else
            Result = 0
        End If
        Return Result
    End Function

End Module
