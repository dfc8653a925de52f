Partial Module PassStructures

    Partial Public Structure RiskInputs
        ' The callers reach the numbered slots by the names below, which run in step with the declaration:
        ' Value1 .. Value9 are RLowerLimit .. askf, Flag1 is RatioInputType (the input mode), Value10 .. Value14 are N2 .. EnteredPercentN1.
        ' N2 is the second group size (N = N1 + N2); the files that call it E_R reach the same slot.
        Public Property RLowerLimit As Double
            Get
                Return Value1
            End Get
            Set(value As Double)
                Value1 = value
            End Set
        End Property

        Public Property NullRatio As Double
            Get
                Return Value2
            End Get
            Set(value As Double)
                Value2 = value
            End Set
        End Property

        Public Property asjz As Double
            Get
                Return Value3
            End Get
            Set(value As Double)
                Value3 = value
            End Set
        End Property

        Public Property aska As Double
            Get
                Return Value4
            End Get
            Set(value As Double)
                Value4 = value
            End Set
        End Property

        Public Property askb As Double
            Get
                Return Value5
            End Get
            Set(value As Double)
                Value5 = value
            End Set
        End Property

        Public Property askc As Double
            Get
                Return Value6
            End Get
            Set(value As Double)
                Value6 = value
            End Set
        End Property

        Public Property askd As Double
            Get
                Return Value7
            End Get
            Set(value As Double)
                Value7 = value
            End Set
        End Property

        Public Property CalculatedPower As Double
            Get
                Return Value8
            End Get
            Set(value As Double)
                Value8 = value
            End Set
        End Property

        Public Property askf As Double
            Get
                Return Value9
            End Get
            Set(value As Double)
                Value9 = value
            End Set
        End Property

        Public Property EnteredRatio As Double
            Get
                Return Value11
            End Get
            Set(value As Double)
                Value11 = value
            End Set
        End Property

        Public Property AchievedRatio As Double
            Get
                Return Value12
            End Get
            Set(value As Double)
                Value12 = value
            End Set
        End Property

        Public Property AchievedPercentN1 As Double
            Get
                Return Value13
            End Get
            Set(value As Double)
                Value13 = value
            End Set
        End Property

        Public Property EnteredPercentN1 As Double
            Get
                Return Value14
            End Get
            Set(value As Double)
                Value14 = value
            End Set
        End Property

        Public Property N2 As Double
            Get
                Return Value10
            End Get
            Set(value As Double)
                Value10 = value
            End Set
        End Property

        Public Property E_R As Double
            Get
                Return Value10
            End Get
            Set(value As Double)
                Value10 = value
            End Set
        End Property

        Public Property RatioInputType As Integer
            Get
                Return Flag1
            End Get
            Set(value As Integer)
                Flag1 = value
            End Set
        End Property

        ' Each remaining name is used by one family of procedures only (read in its LoadInputs, used by the
        ' power routine of the same file); every one is a plain number.
        Public PercentN1 As Double
        Public Result As Double
        Public ActualRatio As Double
        Public Ratio As Double
        Public Power As Double
        Public PercentInput As Double
        Public RatioResult As Double
        Public PowerValue As Double
        Public F As Double
        Public SampleRatio As Double
        Public PowerResult As Double
        Public PercentResult As Double
        Public MeanOne As Double
        Public ActualGroupOnePercent As Double
        Public PercentGroup1 As Double
        Public R0 As Double
        Public Mean2 As Double
        Public SizeRatio As Double
        Public TermB As Double
        Public ScaleA As Double
        Public OffsetC As Double
        Public ScaleB As Double
        Public SDOne As Double
        Public MeanTwo As Double
        Public SDTwo As Double
        Public RatioReciprocal As Double
        Public TermC As Double
        Public RINGGEAR_FORCE As Double
        Public R As Double
        Public Wa As Double
        Public Scale As Double
        Public TermTotal As Double
        Public Correlation As Double
        Public GroupOnePercent As Double
        Public E As Double
        Public EZ As Double
        Public Omega As Double
        Public LowerLimit As Double
        Public Offset As Double
        Public Rho As Double
        Public UpperLimit As Double
        Public RatioInput As Double
        Public TargetValue As Double
        Public Page As Double
        Public TargetPower As Double
        Public PowerTarget As Double
        Public PowerInput As Double
        Public TermA As Double
        Public Maxdif As Double
        Public E_delta As Double
        Public E_Rate As Double
        Public Target As Double
        Public AuxForce As Double
    End Structure

    Partial Public Structure AllocationResults
        ' The callers reach the numbered slots by the names below, which run in step with the declaration:
        ' Flag1 is asij (the input mode: which of the two values is entered and which derived), Value1 .. Value6
        ' are asik .. ReferenceLevel, Value7 .. Value9 are CalculatedPower .. N2, Value10 .. Value13 are EnteredRatio .. EnteredPercentN1. N2 is the
        ' second group size (N = N1 + N2); the solver files call the input mode Method or SpecificNIsD1.
        Public Property asij As Integer
            Get
                Return Flag1
            End Get
            Set(value As Integer)
                Flag1 = value
            End Set
        End Property

        Public Property asik As Double
            Get
                Return Value1
            End Get
            Set(value As Double)
                Value1 = value
            End Set
        End Property

        Public Property NullLevel As Double
            Get
                Return Value2
            End Get
            Set(value As Double)
                Value2 = value
            End Set
        End Property

        Public Property AlternativeLevel As Double
            Get
                Return Value3
            End Get
            Set(value As Double)
                Value3 = value
            End Set
        End Property

        Public Property asin As Double
            Get
                Return Value4
            End Get
            Set(value As Double)
                Value4 = value
            End Set
        End Property

        Public Property asio As Double
            Get
                Return Value5
            End Get
            Set(value As Double)
                Value5 = value
            End Set
        End Property

        Public Property ReferenceLevel As Double
            Get
                Return Value6
            End Get
            Set(value As Double)
                Value6 = value
            End Set
        End Property

        Public Property CalculatedPower As Double
            Get
                Return Value7
            End Get
            Set(value As Double)
                Value7 = value
            End Set
        End Property

        Public Property asir As Double
            Get
                Return Value8
            End Get
            Set(value As Double)
                Value8 = value
            End Set
        End Property

        Public Property N2 As Double
            Get
                Return Value9
            End Get
            Set(value As Double)
                Value9 = value
            End Set
        End Property

        Public Property EnteredRatio As Double
            Get
                Return Value10
            End Get
            Set(value As Double)
                Value10 = value
            End Set
        End Property

        Public Property AchievedRatio As Double
            Get
                Return Value11
            End Get
            Set(value As Double)
                Value11 = value
            End Set
        End Property

        Public Property AchievedPercentN1 As Double
            Get
                Return Value12
            End Get
            Set(value As Double)
                Value12 = value
            End Set
        End Property

        Public Property EnteredPercentN1 As Double
            Get
                Return Value13
            End Get
            Set(value As Double)
                Value13 = value
            End Set
        End Property

        Public Property Method As Integer
            Get
                Return Flag1
            End Get
            Set(value As Integer)
                Flag1 = value
            End Set
        End Property

        Public Property SpecificNIsD1 As Integer
            Get
                Return Flag1
            End Get
            Set(value As Integer)
                Flag1 = value
            End Set
        End Property

        ' Each remaining name is used by one solver file only, read and used within it; all are numbers.
        Public Ratio As Double
        Public Power As Double
        Public Proportion As Double
        Public ActualPercentInGroup1 As Double
        Public Result As Double
        Public RatioOut As Double
        Public Percent1 As Double
        Public P2 As Double
        Public ValueRef As Double
        Public R As Double
        Public PercentInGroup1 As Double
        Public P21 As Double
        Public Value0 As Double
        Public PercentIn As Double
        Public P20 As Double
        Public PowerTarget As Double
        Public Target As Double
        Public Sigma As Double
    End Structure

    Partial Public Structure PrecisionInputs
        ' The callers reach the numbered slots by the names below, which run in step with the declaration
        ' over the numbered fields only (A, Alpha, N1 and Power keep their own names): Flag1 .. Flag5 are
        ' HypothesisKind .. GridColumn, Value1 .. Value16 are LastTrial .. CriticalZ, Flag6 is aryf, Value17 .. Value21 are SearchLow .. IterationMax.
        ' GridColumn is the column index, N2 (Value10, after N1) the second group size, HypothesisKind the hypothesis.
        Public Property HypothesisKind As Integer
            Get
                Return Flag1
            End Get
            Set(value As Integer)
                Flag1 = value
            End Set
        End Property

        Public Property arxl As Integer
            Get
                Return Flag2
            End Get
            Set(value As Integer)
                Flag2 = value
            End Set
        End Property

        Public Property SearchDone As Integer
            Get
                Return Flag3
            End Get
            Set(value As Integer)
                Flag3 = value
            End Set
        End Property

        Public Property IterationNo As Integer
            Get
                Return Flag4
            End Get
            Set(value As Integer)
                Flag4 = value
            End Set
        End Property

        Public Property GridColumn As Integer
            Get
                Return Flag5
            End Get
            Set(value As Integer)
                Flag5 = value
            End Set
        End Property

        Public Property LastTrial As Double
            Get
                Return Value1
            End Get
            Set(value As Double)
                Value1 = value
            End Set
        End Property

        Public Property TrialBeforeLast As Double
            Get
                Return Value2
            End Get
            Set(value As Double)
                Value2 = value
            End Set
        End Property

        Public Property arxr As Double
            Get
                Return Value3
            End Get
            Set(value As Double)
                Value3 = value
            End Set
        End Property

        Public Property CommonSD As Double
            Get
                Return Value4
            End Get
            Set(value As Double)
                Value4 = value
            End Set
        End Property

        Public Property arxt As Double
            Get
                Return Value5
            End Get
            Set(value As Double)
                Value5 = value
            End Set
        End Property

        Public Property arxu As Double
            Get
                Return Value6
            End Get
            Set(value As Double)
                Value6 = value
            End Set
        End Property

        Public Property EnteredBeta As Double
            Get
                Return Value7
            End Get
            Set(value As Double)
                Value7 = value
            End Set
        End Property

        Public Property CalculatedBeta As Double
            Get
                Return Value8
            End Get
            Set(value As Double)
                Value8 = value
            End Set
        End Property

        Public Property CalculatedPower As Double
            Get
                Return Value9
            End Get
            Set(value As Double)
                Value9 = value
            End Set
        End Property

        Public Property N2 As Double
            Get
                Return Value10
            End Get
            Set(value As Double)
                Value10 = value
            End Set
        End Property

        Public Property StdErrDiff As Double
            Get
                Return Value11
            End Get
            Set(value As Double)
                Value11 = value
            End Set
        End Property

        Public Property arya As Double
            Get
                Return Value12
            End Get
            Set(value As Double)
                Value12 = value
            End Set
        End Property

        Public Property CriticalDiff As Double
            Get
                Return Value13
            End Get
            Set(value As Double)
                Value13 = value
            End Set
        End Property

        Public Property aryc As Double
            Get
                Return Value14
            End Get
            Set(value As Double)
                Value14 = value
            End Set
        End Property

        Public Property aryd As Double
            Get
                Return Value15
            End Get
            Set(value As Double)
                Value15 = value
            End Set
        End Property

        Public Property CriticalZ As Double
            Get
                Return Value16
            End Get
            Set(value As Double)
                Value16 = value
            End Set
        End Property

        Public Property aryf As Integer
            Get
                Return Flag6
            End Get
            Set(value As Integer)
                Flag6 = value
            End Set
        End Property

        Public Property SearchLow As Double
            Get
                Return Value17
            End Get
            Set(value As Double)
                Value17 = value
            End Set
        End Property

        Public Property SearchHigh As Double
            Get
                Return Value18
            End Get
            Set(value As Double)
                Value18 = value
            End Set
        End Property

        Public Property aryi As Double
            Get
                Return Value19
            End Get
            Set(value As Double)
                Value19 = value
            End Set
        End Property

        Public Property SearchTrial As Double
            Get
                Return Value20
            End Get
            Set(value As Double)
                Value20 = value
            End Set
        End Property

        Public Property IterationMax As Double
            Get
                Return Value21
            End Get
            Set(value As Double)
                Value21 = value
            End Set
        End Property
    End Structure

    Partial Public Structure EquivalenceInputSet
        ' The obfuscated names run in step with the whole declaration, starting with Children as aryl (just
        ' after PrecisionInputs' IterationMax): Flag1 is arym, Value1 PopulationSize, Flag18 .. Flag24 asaj .. asap.
        ' Roles, from the solvers: AllocationMode (Flag2) says which sample size is entered (0 N1 only, 1 N1 and a
        ' ratio, 2 a total and a share); UseNormal (Flag14) non-zero uses the normal rather than the t
        ' distribution; EqualVariances (Flag15) non-zero takes the second standard deviation equal to the first;
        ' TailCode (Flag17) is the tail code (1 upper, 2 lower, other two-sided) derived from AltHypo or AltHypoDirection;
        ' asak (Flag19) says which of the two (hypothesis or direction) was entered, and in the
        ' share-entry case how the share is given.
        Public Property arym As Integer
            Get
                Return Flag1
            End Get
            Set(value As Integer)
                Flag1 = value
            End Set
        End Property

        Public Property PopulationSize As Double
            Get
                Return Value1
            End Get
            Set(value As Double)
                Value1 = value
            End Set
        End Property

        Public Property asak As Integer
            Get
                Return Flag19
            End Get
            Set(value As Integer)
                Flag19 = value
            End Set
        End Property

        Public Property asap As Integer
            Get
                Return Flag24
            End Get
            Set(value As Integer)
                Flag24 = value
            End Set
        End Property

        ' The same slots under the names the other solver and report files give them.
        Public Property HypothesisCode As Integer
            Get
                Return Flag17
            End Get
            Set(value As Integer)
                Flag17 = value
            End Set
        End Property

        Public Property TailCode As Integer
            Get
                Return Flag17
            End Get
            Set(value As Integer)
                Flag17 = value
            End Set
        End Property

        Public Property Sides As Integer
            Get
                Return Flag17
            End Get
            Set(value As Integer)
                Flag17 = value
            End Set
        End Property

        Public Property UseNormal As Integer
            Get
                Return Flag14
            End Get
            Set(value As Integer)
                Flag14 = value
            End Set
        End Property

        Public Property EqualVariances As Integer
            Get
                Return Flag15
            End Get
            Set(value As Integer)
                Flag15 = value
            End Set
        End Property

        Public Property CopyValue As Integer
            Get
                Return Flag15
            End Get
            Set(value As Integer)
                Flag15 = value
            End Set
        End Property

        Public Property AllocationMode As Integer
            Get
                Return Flag2
            End Get
            Set(value As Integer)
                Flag2 = value
            End Set
        End Property

        Public Property ValueKind As Integer
            Get
                Return Flag2
            End Get
            Set(value As Integer)
                Flag2 = value
            End Set
        End Property

        Public Property InputMode As Integer
            Get
                Return Flag2
            End Get
            Set(value As Integer)
                Flag2 = value
            End Set
        End Property

        Public Property InputType As Integer
            Get
                Return Flag2
            End Get
            Set(value As Integer)
                Flag2 = value
            End Set
        End Property

        Public Property DirectionSource As Integer
            Get
                Return Flag19
            End Get
            Set(value As Integer)
                Flag19 = value
            End Set
        End Property

        Public Property ScaleKind As Integer
            Get
                Return Flag19
            End Get
            Set(value As Integer)
                Flag19 = value
            End Set
        End Property

        Public Property ScaleType As Integer
            Get
                Return Flag19
            End Get
            Set(value As Integer)
                Flag19 = value
            End Set
        End Property

        Public Property AltHypothesis As PASS_2025.Enums._AltHypo2
            Get
                Return AltHypo
            End Get
            Set(value As PASS_2025.Enums._AltHypo2)
                AltHypo = value
            End Set
        End Property

        Public Property AltDirection As PASS_2025.Enums._AltHypoDirection2
            Get
                Return AltHypoDirection
            End Get
            Set(value As PASS_2025.Enums._AltHypoDirection2)
                AltHypoDirection = value
            End Set
        End Property
    End Structure

    Partial Public Structure SampleStats
        ' The 2x2-table names the proportion routines use for the numbered slots: N2 is StatValue1 (between N1
        ' and N), the four cells X11, X12, X21, X22 (successes and failures of group 1, then of group 2) are
        ' StatValue2 .. StatValue5, also called A, B, C, D and Success1, Failure1, Success2, Failure2; the
        ' zero-cell rule ZeroMethod is StatFlag1 and its amount is StatTail. NormalizeTable then leaves the
        ' two group proportions in StatScale and StatShift and the pooled one in P.
        Public Property N2 As Double
            Get
                Return StatValue1
            End Get
            Set(value As Double)
                StatValue1 = value
            End Set
        End Property

        Public Property X11 As Double
            Get
                Return StatValue2
            End Get
            Set(value As Double)
                StatValue2 = value
            End Set
        End Property

        Public Property X12 As Double
            Get
                Return StatValue3
            End Get
            Set(value As Double)
                StatValue3 = value
            End Set
        End Property

        Public Property X21 As Double
            Get
                Return StatValue4
            End Get
            Set(value As Double)
                StatValue4 = value
            End Set
        End Property

        Public Property X22 As Double
            Get
                Return StatValue5
            End Get
            Set(value As Double)
                StatValue5 = value
            End Set
        End Property

        Public Property A As Double
            Get
                Return StatValue2
            End Get
            Set(value As Double)
                StatValue2 = value
            End Set
        End Property

        Public Property B As Double
            Get
                Return StatValue3
            End Get
            Set(value As Double)
                StatValue3 = value
            End Set
        End Property

        Public Property C As Double
            Get
                Return StatValue4
            End Get
            Set(value As Double)
                StatValue4 = value
            End Set
        End Property

        Public Property D As Double
            Get
                Return StatValue5
            End Get
            Set(value As Double)
                StatValue5 = value
            End Set
        End Property

        Public Property Success1 As Double
            Get
                Return StatValue2
            End Get
            Set(value As Double)
                StatValue2 = value
            End Set
        End Property

        Public Property Failure1 As Double
            Get
                Return StatValue3
            End Get
            Set(value As Double)
                StatValue3 = value
            End Set
        End Property

        Public Property Success2 As Double
            Get
                Return StatValue4
            End Get
            Set(value As Double)
                StatValue4 = value
            End Set
        End Property

        Public Property Failure2 As Double
            Get
                Return StatValue5
            End Get
            Set(value As Double)
                StatValue5 = value
            End Set
        End Property

        Public Property ZeroMethod As Integer
            Get
                Return StatFlag1
            End Get
            Set(value As Integer)
                StatFlag1 = value
            End Set
        End Property
    End Structure

    Partial Public Structure MomentStats
        ' The names ModelFormulas.ComputeProbabilityBounds and NumericalMethods.IntegrateNormalCdfOverNormal give the
        ' leading slots: the integration range LowerBound, UpperBound (Value1, Value2), the accuracy Tolerance
        ' (Value3), then MethodCode and IterationLimit (Flag1, Flag2); A and B keep their names.
        Public Property LowerBound As Double
            Get
                Return Value1
            End Get
            Set(value As Double)
                Value1 = value
            End Set
        End Property

        Public Property UpperBound As Double
            Get
                Return Value2
            End Get
            Set(value As Double)
                Value2 = value
            End Set
        End Property

        Public Property Tolerance As Double
            Get
                Return Value3
            End Get
            Set(value As Double)
                Value3 = value
            End Set
        End Property

        Public Property MethodCode As Integer
            Get
                Return Flag1
            End Get
            Set(value As Integer)
                Flag1 = value
            End Set
        End Property

        Public Property IterationLimit As Integer
            Get
                Return Flag2
            End Get
            Set(value As Integer)
                Flag2 = value
            End Set
        End Property
    End Structure

    Partial Public Structure NoninferiorityInputs
        ' N2 is the slot after N1 (Value25), as in the other input records.
        Public Property N2 As Double
            Get
                Return Value25
            End Get
            Set(value As Double)
                Value25 = value
            End Set
        End Property

        ' Each remaining name is used by one solver family only (BoundsCalculator, StrataBounds,
        ' SurvivalPowerSolver): its LoadInputs reads the column given by Column or ColumnIndex into them and
        ' its ComputePower uses them. The codes (column, input mode, method, sides, status) are integers set
        ' by the caller or the loader; the rest are numbers.
        Public Column, ColumnIndex, InputMode, Method, Sides, Metric, TestMethod, Status, Counter, ErrorCode, WarningCode, AltHypo As Integer
        Public Hazard1, Mean1, Mean2, AccrualTime, HistEvents, NewEvents, SD1, SD2 As Double
        Public P2, Factor, P1, Hazard0, HazardRatio, TotalTime, ResultPower, ResultBeta As Double
        Public Prob1, Prob2, ResultN1, ResultN2, ZAlpha, MeanDiff, PowerResult, BetaResult As Double
        Public Level1, Level2, Output1, Output2, ZCritical, Difference, HistAlpha, TotalEvents As Double
        Public HistBeta, ComputedBeta, ComputedPower, Aux1, Aux2, Aux3 As Double
        Public ZLow, ZHigh, LowerZ, UpperZ As Double
    End Structure

    Partial Public Structure ConfidenceInputs
        ' The slope-power solvers (SectionSolver4 and its twin SectionSolverVariant) reach the numbered slots by
        ' their own names, in the order of the declaration: the two slopes first (Value1, Value2), then the two
        ' standard deviations entered (Value3 X, Value4 Y), the residual SD and R-squared after N (Value5, Value6),
        ' the entered value (Value7), Beta between Alpha and Power (Value10), the computed power and beta last
        ' (Value11, Value12), and the answer-matrix column in the integer slot (Flag1).
        Public Property Slope_Null As Double
            Get
                Return Value1
            End Get
            Set(value As Double)
                Value1 = value
            End Set
        End Property

        Public Property Slope_Alt As Double
            Get
                Return Value2
            End Get
            Set(value As Double)
                Value2 = value
            End Set
        End Property

        Public Property StDev_X As Double
            Get
                Return Value3
            End Get
            Set(value As Double)
                Value3 = value
            End Set
        End Property

        Public Property StDev_Y As Double
            Get
                Return Value4
            End Get
            Set(value As Double)
                Value4 = value
            End Set
        End Property

        Public Property StDev_Resid As Double
            Get
                Return Value5
            End Get
            Set(value As Double)
                Value5 = value
            End Set
        End Property

        Public Property RSquared As Double
            Get
                Return Value6
            End Get
            Set(value As Double)
                Value6 = value
            End Set
        End Property

        Public Property InputValue As Double
            Get
                Return Value7
            End Get
            Set(value As Double)
                Value7 = value
            End Set
        End Property

        Public Property Beta As Double
            Get
                Return Value10
            End Get
            Set(value As Double)
                Value10 = value
            End Set
        End Property

        Public Property Power_Calc As Double
            Get
                Return Value11
            End Get
            Set(value As Double)
                Value11 = value
            End Set
        End Property

        Public Property Beta_Calc As Double
            Get
                Return Value12
            End Get
            Set(value As Double)
                Value12 = value
            End Set
        End Property

        Public Property Row As Integer
            Get
                Return Flag1
            End Get
            Set(value As Integer)
                Flag1 = value
            End Set
        End Property

    End Structure

    Partial Public Structure AllocationInputs
        ' The callers (CurveSolver) reach the numbered slots by the names below, which run in step with the
        ' numbered fields: Value1 .. Value14 are asgw .. EnteredPercentN1 (Alpha, N1, N, Flag1 and Allocation keep their names).
        ' N2 (Value10, between N1 and N) is the second group size: N = N1 + N2, as in RiskInputs and
        ' AllocationResults; ashd (Value8, after Alpha) receives the computed tail value.
        Public Property asgw As Double
            Get
                Return Value1
            End Get
            Set(value As Double)
                Value1 = value
            End Set
        End Property

        Public Property asgx As Double
            Get
                Return Value2
            End Get
            Set(value As Double)
                Value2 = value
            End Set
        End Property

        Public Property asgy As Double
            Get
                Return Value3
            End Get
            Set(value As Double)
                Value3 = value
            End Set
        End Property

        Public Property asgz As Double
            Get
                Return Value4
            End Get
            Set(value As Double)
                Value4 = value
            End Set
        End Property

        Public Property CommonSD As Double
            Get
                Return Value5
            End Get
            Set(value As Double)
                Value5 = value
            End Set
        End Property

        Public Property ashb As Double
            Get
                Return Value6
            End Get
            Set(value As Double)
                Value6 = value
            End Set
        End Property

        Public Property ashc As Double
            Get
                Return Value7
            End Get
            Set(value As Double)
                Value7 = value
            End Set
        End Property

        Public Property ashd As Double
            Get
                Return Value8
            End Get
            Set(value As Double)
                Value8 = value
            End Set
        End Property

        Public Property ashe As Double
            Get
                Return Value9
            End Get
            Set(value As Double)
                Value9 = value
            End Set
        End Property

        Public Property N2 As Double
            Get
                Return Value10
            End Get
            Set(value As Double)
                Value10 = value
            End Set
        End Property

        Public Property EnteredRatio As Double
            Get
                Return Value11
            End Get
            Set(value As Double)
                Value11 = value
            End Set
        End Property

        Public Property AchievedRatio As Double
            Get
                Return Value12
            End Get
            Set(value As Double)
                Value12 = value
            End Set
        End Property

        Public Property AchievedPercentN1 As Double
            Get
                Return Value13
            End Get
            Set(value As Double)
                Value13 = value
            End Set
        End Property

        Public Property EnteredPercentN1 As Double
            Get
                Return Value14
            End Get
            Set(value As Double)
                Value14 = value
            End Set
        End Property

    End Structure

    Partial Public Structure AllocationInputSet
        ' ashm follows AllocationInputs' EnteredPercentN1 .. (Flag1 ashk) and Text1 (ashl): it is Flag1 here.
        Public Property ashm As Integer
            Get
                Return Flag1
            End Get
            Set(value As Integer)
                Flag1 = value
            End Set
        End Property

    End Structure

    Partial Public Structure ChildGroup
        ' The numbered fields of ChildSlot, ChildGroup and ColorScheme carry consecutive obfuscated names
        ' (ChildGroup Flag1 .. Flag3 are BackStop .. TabKind, C, F and Value keep their names); PanelNavigator tests
        ' TabKind for the tab kind and steps back to BackStop.
        Public Property BackStop As Integer
            Get
                Return Flag1
            End Get
            Set(value As Integer)
                Flag1 = value
            End Set
        End Property

        Public Property aqxo As Integer
            Get
                Return Flag2
            End Get
            Set(value As Integer)
                Flag2 = value
            End Set
        End Property

        Public Property TabKind As Integer
            Get
                Return Flag3
            End Get
            Set(value As Integer)
                Flag3 = value
            End Set
        End Property

    End Structure

    Partial Public Structure ColorScheme
        ' Color1 .. Color5 are LabelBackColor .. ItemBackColor, Flag1 and Flag2 CurrentStop and aqxw, Flag3 .. Flag6 aqxx .. aqya and
        ' Flag7 aqyb (D and N keep their names). PanelNavigator: CurrentStop is the current tab stop, PreviousStop the previous
        ' one, aqyb the done flag; LabelBackColor, FocusBackColor and ItemBackColor are the colours it paints with.
        Public Property LabelBackColor As Color
            Get
                Return Color1
            End Get
            Set(value As Color)
                Color1 = value
            End Set
        End Property

        Public Property aqxr As Color
            Get
                Return Color2
            End Get
            Set(value As Color)
                Color2 = value
            End Set
        End Property

        Public Property FocusBackColor As Color
            Get
                Return Color3
            End Get
            Set(value As Color)
                Color3 = value
            End Set
        End Property

        Public Property aqxt As Color
            Get
                Return Color4
            End Get
            Set(value As Color)
                Color4 = value
            End Set
        End Property

        Public Property ItemBackColor As Color
            Get
                Return Color5
            End Get
            Set(value As Color)
                Color5 = value
            End Set
        End Property

        Public Property CurrentStop As Integer
            Get
                Return Flag1
            End Get
            Set(value As Integer)
                Flag1 = value
            End Set
        End Property

        Public Property aqxw As Integer
            Get
                Return Flag2
            End Get
            Set(value As Integer)
                Flag2 = value
            End Set
        End Property

        Public Property aqxx As Integer
            Get
                Return Flag3
            End Get
            Set(value As Integer)
                Flag3 = value
            End Set
        End Property

        Public Property aqxy As Integer
            Get
                Return Flag4
            End Get
            Set(value As Integer)
                Flag4 = value
            End Set
        End Property

        Public Property PreviousStop As Integer
            Get
                Return Flag5
            End Get
            Set(value As Integer)
                Flag5 = value
            End Set
        End Property

        Public Property aqya As Integer
            Get
                Return Flag6
            End Get
            Set(value As Integer)
                Flag6 = value
            End Set
        End Property

        Public Property aqyb As Integer
            Get
                Return Flag7
            End Get
            Set(value As Integer)
                Flag7 = value
            End Set
        End Property

    End Structure

    Partial Public Structure NamedRange
        ' The label style PanelFrm reads: its text, the index into GlobalState.ColorTable and the bold flag (-1).
        Public Property Caption As String
            Get
                Return Text1
            End Get
            Set(value As String)
                Text1 = value
            End Set
        End Property

        Public Property ColorIndex As Integer
            Get
                Return Flag1
            End Get
            Set(value As Integer)
                Flag1 = value
            End Set
        End Property

        Public Property BoldFlag As Integer
            Get
                Return Flag2
            End Get
            Set(value As Integer)
                Flag2 = value
            End Set
        End Property

    End Structure

    Partial Public Structure ScaleSettings
        ' GlobalState.ViewState, the report page layout. Its slots run on from CaptionEntry: Value1 is aqyq,
        ' Flag1 .. Flag7 aqyr .. aqyx, IsSet1 SuppressPageBreak (tested as a truth value in CheckSpaceAvailable), Flag8 aqyz.
        ' CurrentLine is the current line on the page and MaxLines the last usable line (the report writers also call
        ' them CurrentRow and NumberRows); PictureLineHeight is the height a picture line adds.
        ' PageWidth is the one number slot; RowLabelWidth and TitleCount have no slot of their own here.
        Public Property aqyq As Double
            Get
                Return Value1
            End Get
            Set(value As Double)
                Value1 = value
            End Set
        End Property

        Public Property aqyr As Integer
            Get
                Return Flag1
            End Get
            Set(value As Integer)
                Flag1 = value
            End Set
        End Property

        Public Property aqyu As Integer
            Get
                Return Flag4
            End Get
            Set(value As Integer)
                Flag4 = value
            End Set
        End Property

        Public Property PictureLineHeight As Integer
            Get
                Return Flag5
            End Get
            Set(value As Integer)
                Flag5 = value
            End Set
        End Property

        Public Property aqyw As Integer
            Get
                Return Flag6
            End Get
            Set(value As Integer)
                Flag6 = value
            End Set
        End Property

        Public Property aqyx As Integer
            Get
                Return Flag7
            End Get
            Set(value As Integer)
                Flag7 = value
            End Set
        End Property

        Public Property SuppressPageBreak As Boolean
            Get
                Return IsSet1
            End Get
            Set(value As Boolean)
                IsSet1 = value
            End Set
        End Property

        Public Property aqyz As Integer
            Get
                Return Flag8
            End Get
            Set(value As Integer)
                Flag8 = value
            End Set
        End Property

        Public Property CurrentLine As Integer
            Get
                Return Flag2
            End Get
            Set(value As Integer)
                Flag2 = value
            End Set
        End Property

        Public Property CurrentRow As Integer
            Get
                Return Flag2
            End Get
            Set(value As Integer)
                Flag2 = value
            End Set
        End Property

        Public Property MaxLines As Integer
            Get
                Return Flag3
            End Get
            Set(value As Integer)
                Flag3 = value
            End Set
        End Property

        Public Property NumberRows As Integer
            Get
                Return Flag3
            End Get
            Set(value As Integer)
                Flag3 = value
            End Set
        End Property

        Public Property PageWidth As Double
            Get
                Return Value1
            End Get
            Set(value As Double)
                Value1 = value
            End Set
        End Property

        Public RowLabelWidth As Double
        Public TitleCount As Integer
    End Structure

    Partial Public Structure PowerInputs
        ' RowCalculator's names for the numbered slots: Beta beside Alpha and Power (Value1), the two limits
        ' (Value3, Value4), the second group size between N1 and N (Value5: N = N1 + Ndiff), the tested value
        ' (Value6), the computed power and its complement (Value7, Value8); the five integer slots hold the
        ' option, the calculation mode, the case (column), the step and the allocation code.
        Public Property NegPower As Double
            Get
                Return Value1
            End Get
            Set(value As Double)
                Value1 = value
            End Set
        End Property

        Public Property LowerLimit As Double
            Get
                Return Value3
            End Get
            Set(value As Double)
                Value3 = value
            End Set
        End Property

        Public Property UpperLimit As Double
            Get
                Return Value4
            End Get
            Set(value As Double)
                Value4 = value
            End Set
        End Property

        Public Property Ndiff As Double
            Get
                Return Value5
            End Get
            Set(value As Double)
                Value5 = value
            End Set
        End Property

        Public Property TestValue As Double
            Get
                Return Value6
            End Get
            Set(value As Double)
                Value6 = value
            End Set
        End Property

        Public Property Ring_Force As Double
            Get
                Return Value7
            End Get
            Set(value As Double)
                Value7 = value
            End Set
        End Property

        Public Property Euler_Angle As Double
            Get
                Return Value8
            End Get
            Set(value As Double)
                Value8 = value
            End Set
        End Property

        Public Property OptionNo As Integer
            Get
                Return Flag1
            End Get
            Set(value As Integer)
                Flag1 = value
            End Set
        End Property

        Public Property N_lcalc As Integer
            Get
                Return Flag2
            End Get
            Set(value As Integer)
                Flag2 = value
            End Set
        End Property

        Public Property CaseNo As Integer
            Get
                Return Flag3
            End Get
            Set(value As Integer)
                Flag3 = value
            End Set
        End Property

        Public Property Current_Step As Integer
            Get
                Return Flag4
            End Get
            Set(value As Integer)
                Flag4 = value
            End Set
        End Property

        Public Property Allocation As Integer
            Get
                Return Flag5
            End Get
            Set(value As Integer)
                Flag5 = value
            End Set
        End Property

    End Structure

    Partial Public Structure CurveInputs
        ' The callers (PowerSolver3) reach the numbered slots by the names below, which run in step with the
        ' numbered fields: Value1 .. Value5 are EffectRatio .. aroa, Value6 .. Value8 CalculatedPower .. arod, Flag1 .. Flag4
        ' aroe .. aroh, Value9 StdErrFactor, Flag5 aroj. CalculatedPower (after Power) is the computed power, N2 (between N1 and
        ' N) the second group size, Sides the sides code, SizeRatioMode the ratio mode, StdErrFactor the standard error term.
        Public Property EffectRatio As Double
            Get
                Return Value1
            End Get
            Set(value As Double)
                Value1 = value
            End Set
        End Property

        Public Property arnx As Double
            Get
                Return Value2
            End Get
            Set(value As Double)
                Value2 = value
            End Set
        End Property

        Public Property arny As Double
            Get
                Return Value3
            End Get
            Set(value As Double)
                Value3 = value
            End Set
        End Property

        Public Property arnz As Double
            Get
                Return Value4
            End Get
            Set(value As Double)
                Value4 = value
            End Set
        End Property

        Public Property aroa As Double
            Get
                Return Value5
            End Get
            Set(value As Double)
                Value5 = value
            End Set
        End Property

        Public Property CalculatedPower As Double
            Get
                Return Value6
            End Get
            Set(value As Double)
                Value6 = value
            End Set
        End Property

        Public Property N2 As Double
            Get
                Return Value7
            End Get
            Set(value As Double)
                Value7 = value
            End Set
        End Property

        Public Property arod As Double
            Get
                Return Value8
            End Get
            Set(value As Double)
                Value8 = value
            End Set
        End Property

        Public Property aroe As Integer
            Get
                Return Flag1
            End Get
            Set(value As Integer)
                Flag1 = value
            End Set
        End Property

        Public Property Sides As Integer
            Get
                Return Flag2
            End Get
            Set(value As Integer)
                Flag2 = value
            End Set
        End Property

        Public Property SizeRatioMode As Integer
            Get
                Return Flag3
            End Get
            Set(value As Integer)
                Flag3 = value
            End Set
        End Property

        Public Property aroh As Integer
            Get
                Return Flag4
            End Get
            Set(value As Integer)
                Flag4 = value
            End Set
        End Property

        Public Property StdErrFactor As Double
            Get
                Return Value9
            End Get
            Set(value As Double)
                Value9 = value
            End Set
        End Property

        Public Property aroj As Integer
            Get
                Return Flag5
            End Get
            Set(value As Integer)
                Flag5 = value
            End Set
        End Property

    End Structure

    Partial Public Structure BinaryInputSet
        ' Sides is Flag1 (after Text1, continuing from RiskInputs' slots): the test-sides code that every solver
        ' paired with a RiskInputs record reads, offset by ConstantHashValue(1). The other files call it
        ' TestType, TestDirection, Alternative, Outcome or Power2.
        Public Property Sides As Integer
            Get
                Return Flag1
            End Get
            Set(value As Integer)
                Flag1 = value
            End Set
        End Property

        Public Property TestType As Integer
            Get
                Return Flag1
            End Get
            Set(value As Integer)
                Flag1 = value
            End Set
        End Property

        Public Property TestDirection As Integer
            Get
                Return Flag1
            End Get
            Set(value As Integer)
                Flag1 = value
            End Set
        End Property

        Public Property Alternative As Integer
            Get
                Return Flag1
            End Get
            Set(value As Integer)
                Flag1 = value
            End Set
        End Property

        Public Property Outcome As Integer
            Get
                Return Flag1
            End Get
            Set(value As Integer)
                Flag1 = value
            End Set
        End Property

        Public Property Power2 As Integer
            Get
                Return Flag1
            End Get
            Set(value As Integer)
                Flag1 = value
            End Set
        End Property

    End Structure

    Partial Public Structure CrossoverInputSet
        ' TestType is Flag2 (after Flag1 and Text1, continuing from AllocationResults' slots): the test-sides code
        ' that the solvers paired with an AllocationResults record read; other files call it TestDirection.
        Public Property TestType As Integer
            Get
                Return Flag2
            End Get
            Set(value As Integer)
                Flag2 = value
            End Set
        End Property

        Public Property TestDirection As Integer
            Get
                Return Flag2
            End Get
            Set(value As Integer)
                Flag2 = value
            End Set
        End Property

    End Structure

    Partial Public Structure ReferenceInputSet
        ' BoundaryCalculator3: AllocationMode is the allocation code, UseNormal (non-zero: normal rather than t) and TailCode (the
        ' tail code) sit 10 and 13 numbered slots later, as Flag14 and Flag17 do in EquivalenceInputSet.
        Public Property AllocationMode As Integer
            Get
                Return Flag4
            End Get
            Set(value As Integer)
                Flag4 = value
            End Set
        End Property

        Public Property UseNormal As Integer
            Get
                Return Flag14
            End Get
            Set(value As Integer)
                Flag14 = value
            End Set
        End Property

        Public Property TailCode As Integer
            Get
                Return Flag17
            End Get
            Set(value As Integer)
                Flag17 = value
            End Set
        End Property

    End Structure

    ' No numbered slot of these option records is reached by its original name anywhere, so the codes their
    ' solvers read are added as their own fields (all integer codes).
    Partial Public Structure PlotInputSet
        Public OptionNo As Integer
        Public N_lcalc As Integer
    End Structure

    Partial Public Structure ReportInputSet
        Public Sides As Integer
    End Structure

    Partial Public Structure SampleInputSet
        Public Sides As Integer
        Public UseRatio As Integer
        Public DifferenceMode As Integer
    End Structure

    Partial Public Structure SurvivalInputSet
        Public Sides As Integer
        Public TestDirection As Integer
        Public RowState As Integer
        Public BoundMethod As Integer
        Public ScaleType As Integer
        Public StepFlag As Integer
    End Structure

    Partial Public Structure TrialInputSet
        Public Sides As Integer
        Public UseRatio As Integer
        Public InputMode As Integer
    End Structure

End Module
