Option Strict Off
Option Explicit On

Partial Module LogRankPowerCalculator4
    '=================================================================================================
    '  Package Procedure: DeriveAlternativeHypothesis
    '
    '  Parameters:
    '    R: A LogRank3 record
    '    X: The array of values for the current column.
    '    T2: A PASSLogrank record
    '
    '  Purpose: Loads the group parameters of the chosen survival model and sets the
    '   direction of the alternative hypothesis.
    '=================================================================================================
    '
    Public Sub DeriveAlternativeHypothesis(ByRef R As PowerTypes.LogRank3Type, ByRef X(,) As Double, ByRef T2 As PowerTypes.PASSLogRankType)
        'variables
        Dim P1 As Double
        Dim P2 As Double
        Dim PP1 As Double
        Dim PP2 As Double
        'end variables
        R.Finish = 0
        R.iter = 0
        Select Case R.Type
            Case 1 'hazard rates
                Select Case T2.SolveFor
                    Case 2
                        ' Group 2 is switched off as a time-varying column, so the later
                        ' per-interval steps use the single value written to X(2, ...) just below.
                        R.ArrayParts(2).ColFlag = 0
                        X(2, R.StepIndex) = ConstantTable2.ConstantKeyValue(11)
                        R.Hazard1 = X(1, R.StepIndex)
                        R.Hazard2 = X(2, R.StepIndex)
                        ' For one-sided tests, the direction comes from SearchLower rather than
                        ' from comparing the groups, since group 2's value is the one being solved
                        ' for.
                        If T2.Sides = 1 Then 'now sort out searching direction: smaller sample size will be tested first
                            If R.SearchLower = 1 Then
                                T2.AltHypo = 2
                            Else
                                T2.AltHypo = 1
                            End If
                        End If 'sides=1
                    ' The column being solved for is seeded with ConstantKeyValue(10) before the
                    ' group values are read. R.N below reads this same column.
                    Case ConstantTable2.ConstantHashValue(15)
                        X(ConstantTable2.ConstantHashValue(15), R.StepIndex) = ConstantTable2.ConstantKeyValue(10)
                        R.Hazard1 = X(1, R.StepIndex)
                        R.Hazard2 = X(2, R.StepIndex)
                        R.HR = X(2, R.StepIndex)
                        ' A time-varying column uses its first interval, X(0), when choosing the
                        ' direction.
                        If R.ArrayParts(1).ColFlag = 1 Then
                            P1 = R.ArrayParts(1).X(0)
                        Else
                            P1 = R.Hazard1
                        End If
                        If R.Haz2Type = 0 Then
                            If R.ArrayParts(2).ColFlag = 1 Then
                                P2 = R.ArrayParts(2).X(0)
                            Else
                                P2 = R.Hazard2
                            End If
                        Else
                            If R.ArrayParts(2).ColFlag = 1 Then
                                P2 = R.ArrayParts(2).X(0) * P1
                            Else
                                P2 = R.Hazard2 * P1 'strictly hazard comparison
                            End If
                        End If
                        ' A tie leaves AltHypo as it was.
                        If T2.Sides = 1 Then
                            If P1 < P2 Then T2.AltHypo = 1
                            If P1 > P2 Then T2.AltHypo = 2
                        End If
                    Case Else
                        ' Beta's column is seeded with ConstantKeyValue(11) here, so R.Beta below
                        ' takes that value.
                        X(ConstantTable2.ConstantHashValue(24), R.StepIndex) = ConstantTable2.ConstantKeyValue(11)
                        R.Hazard1 = X(1, R.StepIndex)
                        R.Hazard2 = X(2, R.StepIndex)
                        If R.ArrayParts(1).ColFlag = 1 Then
                            P1 = R.ArrayParts(1).X(0)
                        Else
                            P1 = R.Hazard1
                        End If
                        If R.Haz2Type = 0 Then
                            If R.ArrayParts(2).ColFlag = 1 Then
                                P2 = R.ArrayParts(2).X(0)
                            Else
                                P2 = R.Hazard2
                            End If
                        Else
                            If R.ArrayParts(2).ColFlag = 1 Then
                                P2 = R.ArrayParts(2).X(0) * P1
                            Else
                                P2 = R.Hazard2 * P1
                            End If
                        End If
                        If T2.Sides = 1 Then
                            If P1 < P2 Then T2.AltHypo = 1
                            If P1 > P2 Then T2.AltHypo = 2
                        End If
                End Select 'solveft
            Case 2 'exponential survival
                Select Case T2.SolveFor
                    Case 2
                        R.ArrayParts(2).ColFlag = 0
                        X(2, R.StepIndex) = ConstantTable2.ConstantKeyValue(11)
                        R.MST1 = X(1, R.StepIndex)
                        R.MST2 = X(2, R.StepIndex)
                        If T2.Sides = 1 Then 'now sort out searching direction: smaller sample size will be tested first
                            If R.SearchLower = 1 Then
                                T2.AltHypo = 2
                            Else
                                T2.AltHypo = 1
                            End If
                        End If 'sides=1
                    Case ConstantTable2.ConstantHashValue(15)
                        X(ConstantTable2.ConstantHashValue(15), R.StepIndex) = ConstantTable2.ConstantKeyValue(10)
                        R.MST1 = X(1, R.StepIndex)
                        R.MST2 = X(2, R.StepIndex)
                        R.HR = X(2, R.StepIndex)
                        If R.ArrayParts(1).ColFlag = 1 Then
                            P1 = R.ArrayParts(1).X(0)
                        Else
                            P1 = R.MST1
                        End If
                        If R.Haz2Type = 0 Then
                            If R.ArrayParts(2).ColFlag = 1 Then
                                P2 = R.ArrayParts(2).X(0)
                            Else
                                P2 = R.MST2
                            End If
                        Else
                            If R.ArrayParts(2).ColFlag = 1 Then
                                ' Here P1 and P2 are median survival times. With Haz2Type not 0,
                                ' the second input is a ratio, and the group 2 median is P1
                                ' divided by it.
                                P2 = P1 / R.ArrayParts(2).X(0)
                            Else
                                P2 = P1 / R.MST2 'strictly hazard comparison
                            End If
                        End If
                        If T2.Sides = 1 Then
                            ' The mapping is the reverse of the hazard-rate case, because a longer
                            ' median in the exponential model means a smaller hazard.
                            If P1 < P2 Then T2.AltHypo = 2
                            If P1 > P2 Then T2.AltHypo = 1
                        End If
                    Case Else
                        X(ConstantTable2.ConstantHashValue(24), R.StepIndex) = ConstantTable2.ConstantKeyValue(11)
                        R.MST1 = X(1, R.StepIndex)
                        R.MST2 = X(2, R.StepIndex)
                        If R.ArrayParts(1).ColFlag = 1 Then
                            P1 = R.ArrayParts(1).X(0)
                        Else
                            P1 = R.MST1
                        End If
                        If R.Haz2Type = 0 Then
                            If R.ArrayParts(2).ColFlag = 1 Then
                                P2 = R.ArrayParts(2).X(0)
                            Else
                                P2 = R.MST2
                            End If
                        Else
                            If R.ArrayParts(2).ColFlag = 1 Then
                                P2 = P1 / R.ArrayParts(2).X(0)
                            Else
                                P2 = P1 / R.MST2
                            End If
                        End If
                        If T2.Sides = 1 Then
                            If P1 < P2 Then T2.AltHypo = 2
                            If P1 > P2 Then T2.AltHypo = 1
                        End If
                End Select 'solveft
            Case 3 'weibull survival
                Select Case T2.SolveFor
                    Case 2
                        R.ArrayParts(2).ColFlag = 0
                        X(2, R.StepIndex) = ConstantTable2.ConstantKeyValue(11)
                        R.Surv1 = X(1, R.StepIndex)
                        R.Surv2 = X(2, R.StepIndex)
                        If T2.Sides = 1 Then
                            If R.SearchLower = 1 Then
                                T2.AltHypo = 2
                            Else
                                T2.AltHypo = 1
                            End If
                        End If
                    Case ConstantTable2.ConstantHashValue(15)
                        X(ConstantTable2.ConstantHashValue(15), R.StepIndex) = ConstantTable2.ConstantKeyValue(10)
                        R.Surv1 = X(1, R.StepIndex)
                        R.Surv2 = X(2, R.StepIndex)
                        R.HR = X(2, R.StepIndex)
                        If R.ArrayParts(1).ColFlag = 1 Then
                            P1 = R.ArrayParts(1).X(0)
                        Else
                            P1 = R.Surv1
                        End If
                        If R.Haz2Type = 0 Then
                            If R.ArrayParts(2).ColFlag = 1 Then
                                P2 = R.ArrayParts(2).X(0)
                            Else
                                P2 = R.Surv2
                            End If
                        Else
                            If R.ArrayParts(2).ColFlag = 1 Then
                                ' exp(log(P1) * x) is P1 raised to the power x, so P1 = 0.5 with x
                                ' = 2 gives 0.25. P1 must be above zero, or Log returns NaN or
                                ' negative infinity.
                                P2 = System.Math.Exp(System.Math.Log(P1) * R.ArrayParts(2).X(0))
                            Else
                                P2 = System.Math.Exp(System.Math.Log(P1) * R.Surv2)
                            End If
                        End If
                        If T2.Sides = 1 Then
                            ' Unlike the hazard and exponential cases, a tie between P1 and P2 is
                            ' not left alone here. It sets AltHypo to 1.
                            If P1 < P2 Then T2.AltHypo = 2 Else T2.AltHypo = 1
                        End If
                    Case Else
                        X(ConstantTable2.ConstantHashValue(24), R.StepIndex) = ConstantTable2.ConstantKeyValue(11)
                        R.Surv1 = X(1, R.StepIndex)
                        R.Surv2 = X(2, R.StepIndex)
                        If R.ArrayParts(1).ColFlag = 1 Then
                            P1 = R.ArrayParts(1).X(0)
                        Else
                            P1 = R.Surv1
                        End If
                        If R.Haz2Type = 0 Then
                            If R.ArrayParts(2).ColFlag = 1 Then
                                P2 = R.ArrayParts(2).X(0)
                            Else
                                P2 = R.Surv2
                            End If
                        Else
                            If R.ArrayParts(2).ColFlag = 1 Then
                                P2 = System.Math.Exp(System.Math.Log(P1) * R.ArrayParts(2).X(0))
                            Else
                                P2 = System.Math.Exp(System.Math.Log(P1) * R.Surv2)
                            End If
                        End If
                        If T2.Sides = 1 Then
                            If P1 < P2 Then T2.AltHypo = 2 Else T2.AltHypo = 1
                        End If
                End Select 'solveft
            Case 4 'Gompertz mortality function
                Select Case T2.SolveFor
                    Case 2
                        R.ArrayParts(2).ColFlag = 0
                        X(2, R.StepIndex) = ConstantTable2.ConstantKeyValue(11)
                        R.Mort1 = X(1, R.StepIndex)
                        R.Mort2 = X(2, R.StepIndex)
                        If T2.Sides = 1 Then 'now sort out searching direction: smaller sample size will be tested first
                            If R.SearchLower = 1 Then
                                T2.AltHypo = 2
                                If R.ArrayParts(2).ColFlag = 1 Then
                                    R.Mort2 = R.ArrayParts(1).X(0) / ConstantTable2.ConstantKeyValue(8)
                                Else
                                    ' Mort2 is replaced by a value derived from Mort1, so the
                                    ' entry just read from column 2 is not used for the one-sided
                                    ' search.
                                    R.Mort2 = R.Mort1 / ConstantTable2.ConstantKeyValue(8)
                                End If
                            Else
                                T2.AltHypo = 1
                                If R.ArrayParts(2).ColFlag = 1 Then
                                    R.Mort2 = R.ArrayParts(1).X(0) + (ConstantTable2.ConstantKeyValue(0) - R.ArrayParts(1).X(0)) / ConstantTable2.ConstantKeyValue(8)
                                Else
                                    R.Mort2 = R.Mort1 + (ConstantTable2.ConstantKeyValue(0) - R.Mort1) / ConstantTable2.ConstantKeyValue(8)
                                End If
                            End If
                        End If 'sides=1
                    Case ConstantTable2.ConstantHashValue(15)
                        X(ConstantTable2.ConstantHashValue(15), R.StepIndex) = ConstantTable2.ConstantKeyValue(10)
                        R.Mort1 = X(1, R.StepIndex)
                        R.Mort2 = X(2, R.StepIndex)
                        R.MR = X(2, R.StepIndex)
                        If R.ArrayParts(1).ColFlag = 1 Then
                            PP1 = R.ArrayParts(1).X(0)
                        Else
                            PP1 = R.Mort1
                        End If
                        If R.Haz2Type = 0 Then
                            If R.ArrayParts(2).ColFlag = 1 Then
                                PP2 = R.ArrayParts(2).X(0)
                            Else
                                PP2 = R.Mort2
                            End If
                        Else
                            If R.ArrayParts(2).ColFlag = 1 Then
                                PP2 = PP1 * R.ArrayParts(2).X(0)
                            Else
                                PP2 = PP1 * R.Mort2 'strictly hazard comparison
                            End If
                        End If
                        If T2.Sides = 1 Then
                            ' A tie between PP1 and PP2 falls to AltHypo 2 here, while the
                            ' hazard-rate case leaves AltHypo unchanged on a tie.
                            If PP1 < PP2 Then
                                T2.AltHypo = 1
                            Else
                                T2.AltHypo = 2
                            End If
                        End If
                    Case Else
                        X(ConstantTable2.ConstantHashValue(24), R.StepIndex) = ConstantTable2.ConstantKeyValue(11)
                        R.Mort1 = X(1, R.StepIndex)
                        R.Mort2 = X(2, R.StepIndex)
                        If R.ArrayParts(1).ColFlag = 1 Then
                            PP1 = R.ArrayParts(1).X(0)
                        Else
                            PP1 = R.Mort1
                        End If
                        If R.Haz2Type = 0 Then
                            If R.ArrayParts(2).ColFlag = 1 Then
                                PP2 = R.ArrayParts(2).X(0)
                            Else
                                PP2 = R.Mort2
                            End If
                        Else
                            If R.ArrayParts(2).ColFlag = 1 Then
                                PP2 = PP1 * R.ArrayParts(2).X(0)
                            Else
                                PP2 = PP1 * R.Mort2
                            End If
                        End If
                        If T2.Sides = 1 Then
                            If PP1 < PP2 Then
                                T2.AltHypo = 1
                            Else
                                T2.AltHypo = 2
                            End If
                        End If
                End Select 'solveft
            Case 5 'proportional hazards model
                Select Case T2.SolveFor
                    ' This model has no SolveFor = 2 branch, so that value falls to Case Else.
                    Case ConstantTable2.ConstantHashValue(15)
                        X(ConstantTable2.ConstantHashValue(15), R.StepIndex) = ConstantTable2.ConstantKeyValue(10)
                        R.Hazard1 = X(1, R.StepIndex)
                        R.HR = X(2, R.StepIndex)
                        R.HR0 = X(ConstantTable2.ConstantHashValue(18), R.StepIndex)
                        If R.ArrayParts(1).ColFlag = 1 Then
                            P1 = R.ArrayParts(1).X(0)
                        Else
                            P1 = R.Hazard1
                        End If
                        R.Hazard2 = P1 * R.HR
                        ' This model sets AltHypo whatever Sides holds. It compares the null ratio
                        ' HR0 with the assumed HR instead of comparing group values.
                        If R.HR0 > R.HR Then
                            T2.AltHypo = 2
                        Else
                            T2.AltHypo = 1
                        End If 'hr0>hr
                    Case Else
                        X(ConstantTable2.ConstantHashValue(24), R.StepIndex) = ConstantTable2.ConstantKeyValue(11)
                        R.Hazard1 = X(1, R.StepIndex)
                        R.HR = X(2, R.StepIndex)
                        R.HR0 = X(ConstantTable2.ConstantHashValue(18), R.StepIndex)
                        If R.ArrayParts(1).ColFlag = 1 Then
                            P1 = R.ArrayParts(1).X(0)
                        Else
                            P1 = R.Hazard1
                        End If
                        R.Hazard2 = P1 * R.HR
                        If R.HR0 > R.HR Then
                            T2.AltHypo = 2
                        Else
                            T2.AltHypo = 1
                        End If
                End Select 'solveft
        End Select 'test.type
        ' When SolveFor equals ConstantHashValue(15), this column was overwritten above with
        ' ConstantKeyValue(10), so N comes from that seeded value and not from the entry. Beta
        ' below likewise reads the column that each Case Else seeded.
        R.N = X(ConstantTable2.ConstantHashValue(15), R.StepIndex)
        R.Prop1 = X(ConstantTable2.ConstantHashValue(8), R.StepIndex)
        ' Prop2 is the complement of Prop1, so the two group shares always add to
        ' ConstantKeyValue(0).
        R.Prop2 = ConstantTable2.ConstantKeyValue(0) - R.Prop1
        ' Fix truncates toward zero and N2 takes the remainder, so group 2 gets the rounding
        ' slack. N = 101 with Prop1 = 0.5 gives N1 = 50 and N2 = 51.
        R.N1 = Fix(R.N * R.Prop1)
        R.N2 = R.N - R.N1
        R.Alpha = X(ConstantTable2.ConstantHashValue(6), R.StepIndex)
        R.Beta = X(ConstantTable2.ConstantHashValue(24), R.StepIndex)
        R.Power = ConstantTable2.ConstantKeyValue(0) - R.Beta
        R.Accrual = X(ConstantTable2.ConstantHashValue(25), R.StepIndex)
        R.DropIn = X(ConstantTable2.ConstantHashValue(4), R.StepIndex)
        R.NonComp = X(ConstantTable2.ConstantHashValue(3), R.StepIndex)
        R.Loss1 = X(ConstantTable2.ConstantHashValue(31), R.StepIndex)
        R.Loss2 = X(ConstantTable2.ConstantHashValue(48), R.StepIndex)
        ' This must come after the Select above, because AltHypo is set there and decides which
        ' tail the quantile is taken from.
        R.Z0 = ComputeAlphaQuantile(R.Alpha, T2.AltHypo)
        R.Old1 = ConstantTable2.ConstantKeyValue(9)
        R.Old2 = ConstantTable2.ConstantKeyValue(9)
    End Sub
    '
    '=================================================================================================
    '  Package Function: ComputeAlphaQuantile
    '
    '  Parameters:
    '    alpha: The significance level.
    '    A: The alternative hypothesis.
    '
    '  Purpose: Returns the normal quantile used as the critical value for the alternative.
    '=================================================================================================
    '
    Public Function ComputeAlphaQuantile(ByRef alpha As Double, ByRef A As Integer) As Double
        Dim ZALT As Double 'probability whose quantile is returned
        Dim RETU As Double 'The value to be returned for the function.
        ' Any A other than 1 or 2 is treated as two-sided, and alpha is divided by
        ' ConstantKeyValue(8) before the quantile is taken.
        Select Case A
            Case 1
                ZALT = alpha
            Case 2
                ZALT = ConstantTable2.ConstantKeyValue(0) - alpha
            Case Else
                ZALT = ConstantTable2.ConstantKeyValue(0) - alpha / ConstantTable2.ConstantKeyValue(8)
        End Select
        RETU = ApproximationMath.StandardNormalQuantile(ZALT)
        ComputeAlphaQuantile = RETU
    End Function
    '
    Public Sub InitializeMarkovModel(ByRef T As PowerTypes.LogRank3Type)
        ' This builds a single Markov description with two groups and passes it to PrepareMarkovTransitions and then
        ' to ComputeMarkovProbabilities.
        Dim DATASET(0) As PowerTypes.MarkovType
        DATASET(0).WtFlag = T.WtFlag
        DATASET(0).NumStates = ConstantTable2.ConstantHashValue(7)
        DATASET(0).NumGroups = 2
        ' The time grid covers accrual and follow-up together.
        DATASET(0).NumTimes = T.NumFollowup + T.NumAccrual
        DATASET(0).NumIntervals = T.NumIntervals
        Call PrepareMarkovTransitions(T, DATASET(0))
        Call ComputeMarkovProbabilities(T, DATASET(0))
    End Sub
    '
    Public Sub ComputeLogRankEvents(ByRef T As PowerTypes.LogRank3Type)
        ' N is rebuilt from the group sizes first, since every count below scales by it.
        T.N = T.N1 + T.N2 'total sample size
        ' Expected event counts are proportions times the total: PC = 0.3, PE = 0.2 and N = 200
        ' give 60, 40 and 100 events.
        T.Events1 = T.PC * T.N
        T.Events2 = T.PE * T.N
        T.Events = T.Events1 + T.Events2
        T.Events10 = T.PPC * T.N
        T.Events20 = T.PPE * T.N
        T.Events0 = T.Events10 + T.Events20
        ' Ed = 0.2 with 100 events gives E1 = 0.2 * 10 = 2. Abs keeps Sqrt defined when Events is
        ' negative.
        T.E1 = T.Ed * System.Math.Sqrt(System.Math.Abs(T.Events))
    End Sub
    '
    '=================================================================================================
    '  Package Procedure: ComputeExponentialHazards
    '
    '  Parameters:
    '    J: The interval index.
    '    P1: Survival of group 1 at the end of the interval.
    '    P2: Survival of group 2 at the end of the interval.
    '    Y1: Survival of group 1 at the start of the interval.
    '    Y2: Survival of group 2 at the start of the interval.
    '    R: A LogRank3 record
    '
    '  Purpose: Computes the hazards and the hazard ratio of an interval from survival values.
    '=================================================================================================
    '
    Public Sub ComputeExponentialHazards(ByVal J As Integer, ByRef P1 As Double, ByRef P2 As Double, ByRef Y1 As Double, ByRef Y2 As Double, ByRef R As PowerTypes.LogRank3Type)
        ' Column values are read through Abs, so a negative entry counts as its magnitude. Y1 and
        ' Y2 come in as survival at the start of interval J and leave as survival at its end, so
        ' calls must run over J in order.
        If R.ArrayParts(1).ColFlag = 1 Then 'append on to assume these are survival functions possibly with drop-in
            P1 = System.Math.Abs(R.ArrayParts(1).X(J))
            ' The interval hazard comes from the drop in survival: Y1 = 0.8 and P1 = 0.6 give
            ' -log(0.75) = 0.2877. A Y1 of zero makes the result infinite or NaN.
            R.Hazard1 = -System.Math.Log(P1 / Y1)
        Else
            R.Hazard1 = ComputeHazardFromSurvival(R.Surv1, R.T0)
            ' The hazard is applied once with no length factor, so each interval counts as one
            ' unit of the time in which T0 is given.
            P1 = System.Math.Exp(-R.Hazard1) * Y1
        End If
        If R.ArrayParts(2).ColFlag = 1 Then
            ' With Haz2Type not 0, the column 2 entry is a hazard ratio rather than a survival
            ' value.
            If R.Haz2Type = 0 Then
                P2 = System.Math.Abs(R.ArrayParts(2).X(J))
                R.Hazard2 = -System.Math.Log(P2 / Y2)
                ' This is Double division, so a zero Hazard1 gives infinity or NaN here instead of
                ' an exception.
                R.HR = R.Hazard2 / R.Hazard1
            Else
                R.HR = R.ArrayParts(2).X(J)
                R.Hazard2 = R.Hazard1 * R.HR
                P2 = System.Math.Exp(-R.Hazard2) * Y2
            End If
        Else
            If R.Haz2Type = 0 Then
                R.Hazard2 = ComputeHazardFromSurvival(R.Surv2, R.T0)
                P2 = System.Math.Exp(-R.Hazard2) * Y2
                R.HR = R.Hazard2 / R.Hazard1
            Else
                ' In this mode Surv2 holds a hazard ratio, not a survival proportion.
                R.HR = R.Surv2
                R.Hazard2 = R.Hazard1 * R.HR
                P2 = System.Math.Exp(-R.Hazard2) * Y2
            End If
        End If
        Y1 = P1
        Y2 = P2
    End Sub
    '
    '=================================================================================================
    '  Package Procedure: ComputeMortalityHazards
    '
    '  Parameters:
    '    J: The interval index.
    '    P1: Mortality of group 1 at the end of the interval.
    '    P2: Mortality of group 2 at the end of the interval.
    '    Y1: Mortality of group 1 at the start of the interval.
    '    Y2: Mortality of group 2 at the start of the interval.
    '    R: A LogRank3 record
    '
    '  Purpose: Computes the hazards, mortality ratio and hazard ratio of an interval in the Gompertz model.
    '=================================================================================================
    '
    Public Sub ComputeMortalityHazards(ByVal J As Integer, ByRef P1 As Double, ByRef P2 As Double, ByRef Y1 As Double, ByRef Y2 As Double, ByRef R As PowerTypes.LogRank3Type)
        Dim Q1 As Double
        If R.ArrayParts(1).ColFlag = 1 Then 'append on to assume these are survival functions possibly with drop-in
            P1 = System.Math.Abs(R.ArrayParts(1).X(J))
            ' Mortality is cumulative, so the hazard comes from the change in its complement, the
            ' share still alive, between the start and end of the interval.
            R.Hazard1 = -System.Math.Log((ConstantTable2.ConstantKeyValue(0) - P1) / (ConstantTable2.ConstantKeyValue(0) - Y1))
            Q1 = P1
        Else
            R.Hazard1 = ComputeHazardFromMortality(R.Mort1, R.T0)
            P1 = ConstantTable2.ConstantKeyValue(0) - System.Math.Exp(-R.Hazard1) * (ConstantTable2.ConstantKeyValue(0) - Y1)
            Q1 = R.Mort1
        End If
        If R.ArrayParts(2).ColFlag = 1 Then
            If R.Haz2Type = 0 Then
                P2 = System.Math.Abs(R.ArrayParts(2).X(J))
                R.MR = P2 / P1
            Else
                R.MR = R.ArrayParts(2).X(J)
                P2 = P1 * R.MR
            End If
            R.Hazard2 = -System.Math.Log((ConstantTable2.ConstantKeyValue(0) - P2) / (ConstantTable2.ConstantKeyValue(0) - Y2))
        Else
            If R.Haz2Type = 0 Then
                R.Hazard2 = ComputeHazardFromMortality(R.Mort2, R.T0)
                P2 = ConstantTable2.ConstantKeyValue(0) - System.Math.Exp(-R.Hazard2) * (ConstantTable2.ConstantKeyValue(0) - Y2)
                R.MR = P2 / P1
            Else
                ' The ratio is applied to group 1's mortality Q1, which is either its column value
                ' at J or Mort1. The hazard then comes from that product.
                R.Hazard2 = ComputeHazardFromMortality(Q1 * R.Mort2, R.T0)
                P2 = ConstantTable2.ConstantKeyValue(0) - System.Math.Exp(-R.Hazard2) * (ConstantTable2.ConstantKeyValue(0) - Y2)
                R.MR = P2 / P1
            End If
        End If
        Y1 = P1
        Y2 = P2
        ' HR is set last, after both hazards exist, in every branch.
        R.HR = R.Hazard2 / R.Hazard1
    End Sub
    '
    '=================================================================================================
    '  Package Function: GetCovariateOrDefault
    '
    '  Parameters:
    '    j: The interval index.
    '    P: The value used when the column is not time varying.
    '    R: A PassArrayType to be used to check if time varying
    '
    '  Purpose: Returns the time-varying value of the interval or the fixed value.
    '=================================================================================================
    '
    Public Function GetCovariateOrDefault(ByRef j As Integer, ByRef P As Double, ByRef R As PowerTypes.PassArrayType) As Double
        Dim RETU As Double
        ' Any ColFlag other than 0 reads the column, whereas the other routines test for ColFlag =
        ' 1 exactly. j must lie within the bounds of R.X.
        If R.ColFlag = 0 Then
            RETU = P
        Else
            RETU = R.X(j)
        End If
        GetCovariateOrDefault = RETU
    End Function
    '
    '=================================================================================================
    '  Package Function: ComputeNegativeLogSurvival
    '
    '  Parameters:
    '    P: A double value to calculate.
    '
    '  Purpose: Returns -log(1 - P), bounded at both ends.
    '=================================================================================================
    '
    Public Function ComputeNegativeLogSurvival(ByRef P As Double) As Double
        Dim RETU As Double 'The value to be returned for the function.
        ' Inputs at or below ConstantKeyValue(5), or at or above ConstantKeyValue(0), return fixed
        ' values, so Log never sees a zero or negative argument.
        If P <= ConstantTable2.ConstantKeyValue(5) Then
            RETU = ConstantTable2.ConstantKeyValue(5)
        Else
            If P >= ConstantTable2.ConstantKeyValue(0) Then
                RETU = ConstantTable2.ConstantKeyValue(183)
            Else
                RETU = -System.Math.Log(System.Math.Abs(ConstantTable2.ConstantKeyValue(0) - P))
            End If
        End If
        ComputeNegativeLogSurvival = RETU
    End Function
    '
    '=================================================================================================
    '  Package Function: ComputeInverseHazard
    '
    '  Parameters:
    '    MST1: The median survival time.
    '
    '  Purpose: Returns the hazard of exponential survival from the median survival time.
    '=================================================================================================
    '
    Public Function ComputeInverseHazard(ByRef MST1 As Double) As Double
        Dim RETU As Double 'The value to be returned for the function.
        ' A median at or below ConstantKeyValue(5) returns the fixed ConstantKeyValue(1178)
        ' instead of being divided by.
        If MST1 > ConstantTable2.ConstantKeyValue(5) Then
            RETU = GlobalState.ajux / MST1
        Else
            RETU = ConstantTable2.ConstantKeyValue(1178)
        End If
        ComputeInverseHazard = RETU
    End Function
    '
    '=================================================================================================
    '  Package Function: ComputeHazardFromSurvival
    '
    '  Parameters:
    '    S: The survival proportion.
    '    T0: The time at which S applies.
    '
    '  Purpose: Returns the hazard from Weibull survival.
    '=================================================================================================
    '
    Public Function ComputeHazardFromSurvival(ByRef S As Double, ByRef T0 As Double) As Double
        Dim RETU As Double 'The value to be returned for the function.
        If S > ConstantTable2.ConstantKeyValue(5) Then 'hazard function from Weibull survival
            ' S = 0.5 at T0 = 2 gives -log(0.5) / 2 = 0.3466 per unit time. A T0 of zero gives
            ' infinity. An S at or below ConstantKeyValue(5) returns a fixed value.
            RETU = -System.Math.Log(System.Math.Abs(S)) / T0
        Else
            RETU = ConstantTable2.ConstantKeyValue(1179)
        End If
        ComputeHazardFromSurvival = RETU
    End Function
    '
    '=================================================================================================
    '  Package Function: ComputeHazardFromMortality
    '
    '  Parameters:
    '    S: The mortality proportion.
    '    T0: The time at which S applies.
    '
    '  Purpose: Returns the hazard from the Gompertz mortality.
    '=================================================================================================
    '
    Public Function ComputeHazardFromMortality(ByRef S As Double, ByRef T0 As Double) As Double
        Dim RETU As Double
        If S > ConstantTable2.ConstantKeyValue(5) Then
            ' This is the survival form applied to the complement of the mortality, and T0 must
            ' not be zero.
            RETU = -System.Math.Log(System.Math.Abs(ConstantTable2.ConstantKeyValue(0) - S)) / T0
        Else
            RETU = ConstantTable2.ConstantKeyValue(1179)
        End If
        ComputeHazardFromMortality = RETU
    End Function
    '
    '=================================================================================================
    '  Package Procedure: BuildTransitionMatrix
    '
    '  Parameters:
    '    k: The number of states.
    '    M: The number of steps per period.
    '    H: The matrix of hazards between states.
    '    mat_q: The resulting transition matrix.
    '
    '  Purpose: This procedure is used for computing the outcome transition matrix.
    '=================================================================================================
    '
    Public Sub BuildTransitionMatrix(ByRef k As Integer, ByRef M As Integer, ByRef H(,) As Double, ByRef mat_q(,) As Double)
        Dim X, i, j As Integer
        Dim SUM As Double
        ' With M below 1, mat_q is left exactly as passed in, not reallocated or cleared.
        If M >= 1 Then
            ' The matrix is sized 0 to k in both dimensions. Row and column 0 are never written
            ' and stay zero.
            mat_q = New Double(k, k) {}
            For X = 1 To k
                For j = 1 To k
                    If X <> j Then
                        SUM = H(X, j)
                        ' Hazards at or below ConstantKeyValue(5) get the fixed floor entry
                        ' instead of a transition probability.
                        If SUM <= ConstantTable2.ConstantKeyValue(5) Then
                            mat_q(X, j) = ConstantTable2.ConstantKeyValue(5)
                        Else
                            ' The period hazard is split evenly over M steps, so H = 0.3 with M =
                            ' 3 uses exp(-0.1) = 0.905. Abs keeps the exponent from being
                            ' positive.
                            mat_q(X, j) = ConstantTable2.ConstantKeyValue(0) - System.Math.Exp(-System.Math.Abs(SUM / M))
                        End If
                    End If
                Next j
            Next X
            'fill in diagonals from the off-diagonal entries
            For i = 1 To k
                SUM = ConstantTable2.ConstantKeyValue(5)
                For j = 1 To k
                    If i <> j Then
                        ' This sums column i, mat_q(j, i), so the diagonal balances columns, not
                        ' rows. Entry (X, j), built from H(X, j), counts toward column j.
                        SUM = SUM + mat_q(j, i)
                    End If
                Next j
                mat_q(i, i) = ConstantTable2.ConstantKeyValue(0) - SUM
            Next i
        End If
    End Sub
    '
    '======================================================================================================
    '  Package Procedure: ComputePowerTrial
    '
    '  Parameters:
    '    Temp1: A LogRank3 record
    '    Temp2: A PASSLogrank record
    '
    '  Purpose: This procedure is used to calculate the power of the trial from the expected test statistic.
    '======================================================================================================
    '
    Public Sub ComputePowerTrial(ByRef Temp1 As PowerTypes.LogRank3Type, ByRef Temp2 As PowerTypes.PASSLogRankType)
        'variables
        Dim Z1 As Double
        Dim Z2 As Double
        Dim ZUpper As Double
        Dim ZLower As Double
        Dim ZDif_Renamed As Double
        'end variables
        Temp1.E0 = ConstantTable2.ConstantKeyValue(5)
        Temp1.V0 = ConstantTable2.ConstantKeyValue(0)
        Temp1.Xa = Temp1.Z0
        ' With V1 at or below ConstantKeyValue(5), there is no spread to scale by. BetaTrial is
        ' set to ConstantKeyValue(0) and power to the floor instead of dividing by the square
        ' root.
        If Temp1.V1 > ConstantTable2.ConstantKeyValue(5) Then
            Select Case Temp2.AltHypo
                Case 1
                    ' Cases 1 and 2 take opposite tails of the same standardized difference.
                    ZDif_Renamed = (Temp1.Xa - Temp1.E1) / System.Math.Sqrt(Temp1.V1)
                    Temp1.BetaTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(ZDif_Renamed)
                Case 2
                    ZDif_Renamed = (Temp1.Xa - Temp1.E1) / System.Math.Sqrt(Temp1.V1)
                    Temp1.BetaTrial = ApproximationMath.StandardNormalCdf(ZDif_Renamed)
                Case Else
                    ZUpper = (Temp1.Xa - Temp1.E1) / System.Math.Sqrt(Temp1.V1)
                    ZLower = (-Temp1.Xa - Temp1.E1) / System.Math.Sqrt(Temp1.V1)
                    Z2 = ApproximationMath.StandardNormalCdf(ZUpper)
                    Z1 = ApproximationMath.StandardNormalCdf(ZLower)
                    ' For two-sided tests, beta is the mass between the critical values -Xa and Xa
                    ' after shifting by E1. Abs keeps it non-negative whichever tail value is
                    ' larger.
                    Temp1.BetaTrial = System.Math.Abs(Z1 - Z2)
            End Select
            Temp1.PowerTrial = ConstantTable2.ConstantKeyValue(0) - Temp1.BetaTrial
        Else
            Temp1.BetaTrial = ConstantTable2.ConstantKeyValue(0)
            Temp1.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        End If
    End Sub
    '
    '=================================================================================================
    '  Package Function: FormatPanelValue
    '
    '  Parameters:
    '    N: The value to format.
    '    MAXN: The number of decimals used for negative values.
    '    NRepeat: The number of decimals used otherwise.
    '    Status: Selects how the value is shown.
    '    N1in: The text used if Status does not meet any cases.
    '    Panel: A PanelFrm used to look up column labels.
    '
    '  Purpose: Returns the text shown for a value on the panel.
    '=================================================================================================
    '
    Public Function FormatPanelValue(ByRef N As Double, ByRef MAXN As Integer, ByRef NRepeat As Integer, ByRef Status As Integer, ByRef N1in As String, ByRef Panel As PASS_2025.PanelFrm) As Object
        Dim RETU As Object
        Select Case Status
            Case 0
                ' All values below ConstantKeyValue(0) use MAXN decimals, not only negative ones.
                If N < ConstantTable2.ConstantKeyValue(0) Then
                    RETU = TextFormatter.FormatValue(N, MAXN)
                Else
                    RETU = TextFormatter.FormatValue(N, NRepeat)
                End If
            Case 1
                ' CInt rounds halves to even, so 2.5 becomes label 2 and 3.5 becomes label 4.
                RETU = SpreadsheetNative.GetColumnLabel(CInt(N), Panel.ColumnDataSheet)
            Case Else
                RETU = N1in
        End Select
        FormatPanelValue = RETU
    End Function
    '
    '=================================================================================================
    '  Package Function: FormatPanelValueFromLogScale
    '
    '  Parameters:
    '    N: The value to convert and format.
    '    MAXN: The number of decimals used for negative values.
    '    NRepeat: The number of decimals used otherwise.
    '    Status: Selects how the value is shown.
    '    N1in: The text used if Status does not meet any cases.
    '    Panel: A PanelFrm used to look up column labels.
    '
    '  Purpose: Returns the text shown for a value converted on the log scale.
    '=================================================================================================
    '
    Public Function FormatPanelValueFromLogScale(ByRef N As Double, ByRef MAXN As Integer, ByRef NRepeat As Integer, ByRef Status As Integer, ByRef N1in As String, ByRef Panel As PASS_2025.PanelFrm) As Object
        Dim RETU As Object
        Dim N1 As Double
        Select Case Status
            Case 0
                ' An N of zero gives infinity under Double division.
                N1 = -System.Math.Log(ConstantTable2.ConstantKeyValue(11)) / N
                If N1 < ConstantTable2.ConstantKeyValue(0) Then
                    RETU = TextFormatter.FormatValue(N1, (MAXN))
                Else
                    RETU = TextFormatter.FormatValue(N1, (NRepeat))
                End If
            Case 1
                RETU = SpreadsheetNative.GetColumnLabel(CInt(N), Panel.ColumnDataSheet)
            Case Else
                RETU = N1in
        End Select
        FormatPanelValueFromLogScale = RETU
    End Function
    '
    '=================================================================================================
    '  Package Function: FormatPanelValueFromExponential
    '
    '  Parameters:
    '    N: The hazard to convert and format.
    '    MAXN: The number of decimals used for negative values.
    '    NRepeat: The number of decimals used otherwise.
    '    Status: Selects how the value is shown.
    '    N1in: The text used if Status does not meet any cases.
    '    T: The time at which the survival is computed.
    '    Panel: A PanelFrm used to look up column labels.
    '
    '  Purpose: Returns the text shown for the exponential survival at time T.
    '=================================================================================================
    '
    Public Function FormatPanelValueFromExponential(ByRef N As Double, ByRef MAXN As Integer, ByRef NRepeat As Integer, ByRef Status As Integer, ByRef N1in As String, ByRef T As Double, ByRef Panel As PASS_2025.PanelFrm) As Object
        Dim RETU As Object
        Dim N1 As Double
        Select Case Status
            Case 0
                ' A hazard of 0.1 at T = 5 gives exp(-0.5) = 0.6065.
                N1 = System.Math.Exp(-N * T)
                If N1 < ConstantTable2.ConstantKeyValue(0) Then
                    RETU = TextFormatter.FormatValue(N1, (MAXN))
                Else
                    RETU = TextFormatter.FormatValue(N1, (NRepeat))
                End If
            Case 1
                RETU = SpreadsheetNative.GetColumnLabel(CInt(N), Panel.ColumnDataSheet)
            Case Else
                RETU = N1in
        End Select
        FormatPanelValueFromExponential = RETU
    End Function
    '
    '=================================================================================================
    '  Package Function: FormatPanelValueFromComplement
    '
    '  Parameters:
    '    N: The hazard to convert and format.
    '    MAXN: The number of decimals used for negative values.
    '    NRepeat: The number of decimals used otherwise.
    '    Status: Selects how the value is shown.
    '    N1in: The text used if Status does not meet any cases.
    '    T: The time at which the mortality is computed.
    '    Panel: A PanelFrm used to look up column labels.
    '
    '  Purpose: Returns the text shown for the exponential mortality at time T.
    '=================================================================================================
    '
    Public Function FormatPanelValueFromComplement(ByRef N As Double, ByRef MAXN As Integer, ByRef NRepeat As Integer, ByRef Status As Integer, ByRef N1in As String, ByRef T As Double, ByRef Panel As PASS_2025.PanelFrm) As Object
        Dim RETU As Object
        Dim N1 As Double
        Select Case Status
            Case 0
                ' With a hazard of 0.1 at T = 5, the subtracted term is 0.6065, as in the survival
                ' form.
                N1 = ConstantTable2.ConstantKeyValue(0) - System.Math.Exp(-N * T)
                If N1 < ConstantTable2.ConstantKeyValue(0) Then
                    RETU = TextFormatter.FormatValue(N1, (MAXN))
                Else
                    RETU = TextFormatter.FormatValue(N1, (NRepeat))
                End If
            Case 1
                RETU = SpreadsheetNative.GetColumnLabel(CInt(N), Panel.ColumnDataSheet)
            Case Else
                RETU = N1in
        End Select
        FormatPanelValueFromComplement = RETU
    End Function
    '
    '=================================================================================================
    '  Package Procedure: SolveMatrixSystem
    '
    '  Parameters:
    '    k: The dimension of the matrix.
    '    Q: The result array.
    '    H: The matrix passed on to the matrix routine.
    '    P: The array passed on to the matrix routine.
    '
    '  Purpose: Multiplies the matrix and the array with the matrix routine.
    '=================================================================================================
    '
    Public Sub SolveMatrixSystem(ByRef k As Integer, ByRef Q() As Double, ByRef H(,) As Double, ByRef P() As Double)
        MatrixOperations.MultiplySparseTranspose(1, k, k, Q, H, k, P)
    End Sub
    '
    '=================================================================================================
    '  Package Procedure: ComputeTrialPowerFromZ
    '
    '  Parameters:
    '    Temp1: A LogRank3 record
    '    Temp2: A PASSLogrank record
    '
    '  Purpose: This procedure is used to calculate the power of the trial from the allocation and the null hazard ratio.
    '=================================================================================================
    '
    Public Sub ComputeTrialPowerFromZ(ByRef Temp1 As PowerTypes.LogRank3Type, ByRef Temp2 As PowerTypes.PASSLogRankType)
        'variables
        Dim H0 As Double
        Dim Covq As Double
        Dim aH As Double
        Dim Phi_NU As Double
        Dim T1 As Double
        'end variables
        Temp1.Xa = Temp1.Z0
        Covq = Temp1.HR0
        aH = Temp1.Prop1
        Phi_NU = ConstantTable2.ConstantKeyValue(0) - aH
        ' T1 weights the null ratio by allocation: aH = 0.5, Phi_NU = 0.5 and HR0 = 2 give 0.5 +
        ' 0.5 * 2 = 1.5.
        T1 = aH + Phi_NU * Covq
        If T1 > ConstantTable2.ConstantKeyValue(5) Then
            ' Only AltHypo 1 and 2 are handled. For any other value, BetaTrial keeps what it held,
            ' and PowerTrial below is still derived from it.
            Select Case Temp2.AltHypo
                Case 1
                    ' With aH = Phi_NU = 0.5 and Events = 100, the square-root factor is sqrt(25)
                    ' = 5. Abs keeps Sqrt from getting a negative argument.
                    H0 = Temp1.Z0 * System.Math.Sqrt(System.Math.Abs(Covq)) - (Covq - Temp1.HR) * System.Math.Sqrt(System.Math.Abs(aH * Phi_NU * Temp1.Events))
                    H0 = -H0 / T1
                    Temp1.BetaTrial = ApproximationMath.StandardNormalCdf(H0)
                Case 2
                    H0 = Temp1.Z0 * System.Math.Sqrt(System.Math.Abs(Covq)) - (Covq - Temp1.HR) * System.Math.Sqrt(System.Math.Abs(aH * Phi_NU * Temp1.Events))
                    H0 = -H0 / T1
                    Temp1.BetaTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(H0)
            End Select
        Else
            Temp1.BetaTrial = ConstantTable2.ConstantKeyValue(0)
        End If
        Temp1.PowerTrial = ConstantTable2.ConstantKeyValue(0) - Temp1.BetaTrial
    End Sub
    '

    ''' <summary>
    ''' First half of the Markov (Lakatos) description of a two-group survival trial: fills M with
    ''' the rates of T and one transition matrix per group and sub-interval. Each time unit is cut into
    ''' NumIntervals sub-intervals (at least one), giving NumSubTimes = NumTimes * NumIntervals steps.
    ''' The states are 1 at risk with the control hazard, 2 at risk with the treatment hazard, 3 event
    ''' and 4 lost to follow-up; 3 and 4 absorb. Control patients start in state 1 and may drop in to
    ''' state 2 (DropIn); treatment patients start in state 2 and may stop complying, moving to state 1
    ''' (NonComp). Group(g).T(i, j) is the probability of moving from state i to state j in one step,
    ''' and Group(g).T0 the starting distribution.
    ''' </summary>
    Public Sub PrepareMarkovTransitions(ByRef T As PowerTypes.LogRank3Type, ByRef M As PowerTypes.MarkovType)
        Dim perUnit As Integer = Math.Max(1, M.NumIntervals)
        Dim steps As Integer = Math.Max(1, M.NumTimes) * perUnit
        Dim dt As Double = 1.0 / perUnit
        Dim states As Integer = 4
        Dim g As Integer, j As Integer

        M.Haz1 = T.Hazard1
        M.Haz2 = T.Hazard2
        M.Loss1 = T.Loss1
        M.Loss2 = T.Loss2
        M.DropIn = T.DropIn
        M.NonCompliance = T.NonComp
        M.NumSubTimes = steps
        If M.NumGroups < 2 Then M.NumGroups = 2
        ReDim M.SubTime(steps)
        ReDim M.D(steps)

        For j = 1 To steps
            M.SubTime(j).Tm = j
            M.SubTime(j).Interval = (j - 1) \ perUnit + 1
            M.SubTime(j).Seg = (j - 1) Mod perUnit + 1
            ReDim M.SubTime(j).Group(M.NumGroups)
            For g = 1 To M.NumGroups
                Dim loss As Double = If(g = 1, M.Loss1, M.Loss2)
                Dim toTreatment As Double = If(g = 1, M.DropIn, 0.0)
                Dim toControl As Double = If(g = 1, 0.0, M.NonCompliance)
                Dim tr(states, states) As Double
                FillTransitionRow(tr, 1, 3, M.Haz1 * dt, 2, toTreatment * dt, loss * dt)
                FillTransitionRow(tr, 2, 3, M.Haz2 * dt, 1, toControl * dt, loss * dt)
                tr(3, 3) = 1.0
                tr(4, 4) = 1.0
                With M.SubTime(j).Group(g)
                    .T = tr
                    ReDim .T0(states)
                    If g = 1 Then .T0(1) = 1.0 Else .T0(2) = 1.0
                    ReDim .OtherProbs(states)
                End With
            Next g
        Next j
    End Sub

    ''' <summary>
    ''' Row from of a transition matrix for an at-risk state: the event, switch and loss rates
    ''' (already multiplied by the step length) compete as exponential risks, and the rest stays.
    ''' </summary>
    Private Sub FillTransitionRow(ByRef tr(,) As Double, ByVal from As Integer, ByVal eventState As Integer, ByVal eventRate As Double,
                                  ByVal switchState As Integer, ByVal switchRate As Double, ByVal lossRate As Double)
        Dim totalRate As Double = eventRate + switchRate + lossRate
        If totalRate <= 0.0 Then
            tr(from, from) = 1.0
            Exit Sub
        End If
        Dim leave As Double = 1.0 - Math.Exp(-totalRate)
        tr(from, eventState) = leave * eventRate / totalRate
        tr(from, switchState) = leave * switchRate / totalRate
        tr(from, 4) = leave * lossRate / totalRate
        tr(from, from) = 1.0 - leave
    End Sub

    ''' <summary>
    ''' Second half of the Markov description: runs each group's state distribution through the
    ''' sub-intervals of M. Administrative censoring follows uniform accrual over NumAccrual time units
    ''' and NumFollowup further units: at time t a share min(1, (NumAccrual + NumFollowup - t) /
    ''' NumAccrual) of the patients is still under observation once t passes NumFollowup. For each
    ''' step, phi is the control-to-treatment ratio of patients at risk (allocated N1 : N2), theta the
    ''' ratio of the treatment to the control hazard among them, rho the step's share of all events,
    ''' gamma = phi theta / (1 + phi theta) - phi / (1 + phi) and eta = phi / (1 + phi)^2. With WtFlag
    ''' 1 the step weights come from T.Wt (1 where missing), otherwise they are 1. T receives the event
    ''' probabilities PC (control) and PE (treatment), PDeaths, SumRhoGamma = sum w rho gamma,
    ''' SumRhoNeta = sum w^2 rho eta, SumRhoNeta2 = sum rho eta, and DGamma, DPhi (sum rho phi / (1 +
    ''' phi)) and DPhiTheta (sum rho phi theta / (1 + phi theta)).
    ''' </summary>
    Public Sub ComputeMarkovProbabilities(ByRef T As PowerTypes.LogRank3Type, ByRef M As PowerTypes.MarkovType)
        Dim steps As Integer = M.NumSubTimes
        If steps < 1 OrElse M.SubTime Is Nothing Then Exit Sub
        Dim perUnit As Integer = Math.Max(1, M.NumIntervals)
        Dim dt As Double = 1.0 / perUnit
        Dim accrual As Double = T.NumAccrual
        Dim follow As Double = T.NumFollowup
        Dim share1 As Double = 0.5
        If T.N1 + T.N2 > 0.0 Then share1 = T.N1 / (T.N1 + T.N2)
        Dim share2 As Double = 1.0 - share1
        Dim dist(2, 4) As Double
        Dim events(steps, 2) As Double
        Dim phi(steps) As Double, theta(steps) As Double
        Dim g As Integer, j As Integer, s As Integer, r As Integer
        Dim totalEvents As Double = 0.0
        Dim groupEvents(2) As Double

        For g = 1 To 2
            For s = 1 To 4
                dist(g, s) = M.SubTime(1).Group(g).T0(s)
            Next s
        Next g

        For j = 1 To steps
            Dim tMid As Double = (j - 0.5) * dt
            Dim observed As Double = 1.0
            If tMid > follow Then
                If accrual > 0.0 Then observed = Math.Max(0.0, (accrual + follow - tMid) / accrual) Else observed = 0.0
            End If
            Dim atRisk(2) As Double, hazard(2) As Double
            For g = 1 To 2
                Dim tr(,) As Double = M.SubTime(j).Group(g).T
                Dim newDist(4) As Double
                For s = 1 To 4
                    For r = 1 To 4
                        newDist(r) += dist(g, s) * tr(s, r)
                    Next r
                Next s
                Dim stepEvents As Double = (newDist(3) - dist(g, 3)) * observed
                atRisk(g) = (dist(g, 1) + dist(g, 2)) * observed
                If dist(g, 1) + dist(g, 2) > 0.0 Then
                    hazard(g) = (dist(g, 1) * M.Haz1 + dist(g, 2) * M.Haz2) / (dist(g, 1) + dist(g, 2))
                End If
                events(j, g) = stepEvents
                groupEvents(g) += stepEvents
                With M.SubTime(j).Group(g)
                    .AtRisks = atRisk(g)
                    .Active = dist(g, 1) + dist(g, 2)
                    .Deaths = stepEvents
                    .Censors = newDist(4) - dist(g, 4)
                    .Hazard = hazard(g)
                    .P = newDist(3)
                End With
                For s = 1 To 4
                    dist(g, s) = newDist(s)
                Next s
            Next g
            If atRisk(2) > 0.0 Then phi(j) = share1 * atRisk(1) / (share2 * atRisk(2))
            If hazard(1) > 0.0 Then theta(j) = hazard(2) / hazard(1)
            totalEvents += share1 * events(j, 1) + share2 * events(j, 2)
        Next j

        T.PC = groupEvents(1)
        T.PE = groupEvents(2)
        T.PDeaths = share1 * groupEvents(1) + share2 * groupEvents(2)
        T.SumRhoGamma = 0.0
        T.SumRhoNeta = 0.0
        T.SumRhoNeta2 = 0.0
        T.DPhi = 0.0
        T.DPhiTheta = 0.0
        For j = 1 To steps
            Dim rho As Double = 0.0
            If totalEvents > 0.0 Then rho = (share1 * events(j, 1) + share2 * events(j, 2)) / totalEvents
            Dim weight As Double = 1.0
            If T.WtFlag = 1 AndAlso T.Wt IsNot Nothing AndAlso j <= T.Wt.GetUpperBound(0) Then weight = T.Wt(j)
            Dim p As Double = phi(j), pt As Double = phi(j) * theta(j)
            Dim gamma As Double = pt / (1.0 + pt) - p / (1.0 + p)
            Dim eta As Double = p / ((1.0 + p) * (1.0 + p))
            With M.SubTime(j)
                .Phi = p
                .Theta = theta(j)
                .Rho = rho
                .Gamma = gamma
                .Neta = eta
                .Wt = weight
            End With
            M.D(j) = share1 * events(j, 1) + share2 * events(j, 2)
            T.SumRhoGamma += weight * rho * gamma
            T.SumRhoNeta += weight * weight * rho * eta
            T.SumRhoNeta2 += rho * eta
            T.DPhi += rho * p / (1.0 + p)
            T.DPhiTheta += rho * pt / (1.0 + pt)
        Next j
        T.DGamma = T.SumRhoGamma
    End Sub

End Module
