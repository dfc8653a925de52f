''' <summary>
''' Turns one column of a shared Data grid into the inputs of a two-group survival power
''' calculation, then computes power or searches for the group sizes that reach a target power.
''' LOGRANK2GD_P reads the column into a LogRank2GdType record, fills in the hazard, median and
''' survival values from whichever pair was entered, and writes the derived values back to the
''' column. LOGRANK2GD_S turns the record's hazards, times, dropout and group sizes into expected
''' events and a normal-approximation power. LOGRANK2GD_N and LOGRANK2GD_N2 call LOGRANK2GD_S
''' repeatedly on a deep copy of the record, first growing and then narrowing a bracket on the size.
''' At the end they write the chosen size into the caller's record and recompute it, so LOGRANK2GD_P
''' has to fill L0, L1, HR and the group sizes before any of the others run.
''' </summary>
Module PowerSolver4

#Region "LOGRANK2 GD Subroutines"

    ''' <summary>
    ''' Loads column Iter of Data into Sol and completes the hazard description. Every row index
    ''' comes from ConstantTable2.ConstantHashValue, so the row layout is kept in that table and not
    ''' here. Sol.UseR and Sol.LinType are not read from Data, so the caller sets them beforehand.
    ''' </summary>
    Private Sub LOGRANK2GD_P(ByVal Iter As Integer, ByRef Sol As PowerTypes.LogRank2GdType, ByRef Data(,) As Double)

        'Define Variables
        Dim dum1 As Double
        Dim SolveForWhich As Integer      'solve for Power or N

        'Zero the Finish flag
        Sol.Finish = ConstantTable2.ConstantHashValue(0)
        Sol.iter = ConstantTable2.ConstantHashValue(0)

        'Each variable found on the input form is accessed.
        Sol.Alpha = Data(ConstantTable2.ConstantHashValue(2), Iter)
        Sol.Power = Data(ConstantTable2.ConstantHashValue(1), Iter)
        Sol.Ta = Data(ConstantTable2.ConstantHashValue(15), Iter)
        Sol.Tf = Data(ConstantTable2.ConstantHashValue(8), Iter)
        ' The total study time is accrual time plus follow-up time.
        Sol.T = Sol.Ta + Sol.Tf
        Sol.W = Data(ConstantTable2.ConstantHashValue(25), Iter)
        Sol.R = Data(ConstantTable2.ConstantHashValue(7), Iter)

        '+------------------------------------------------------------------------------+
        '|  Set up relative for N1 and N2 (Treatment 1 and Treatment 2) for GD
        '+------------------------------------------------------------------------------+

        Select Case Sol.UseR

            ' N2 is read from the same Data row as Sol.R on the line above, so in this mode that
            ' row holds a count rather than a ratio.
            Case 0   'Specific n value
                Sol.N1 = Data(ConstantTable2.ConstantHashValue(12), Iter)
                ' Sets N1 to table entry 0 when it falls below that entry, so N1 never starts
                ' under that floor.
                If Sol.N1 < ConstantTable2.ConstantKeyValue(0) Then Sol.N1 = ConstantTable2.ConstantKeyValue(0)
                Sol.N2 = Data(ConstantTable2.ConstantHashValue(7), Iter)

            Case 1   'Ratio = n2/n1
                Sol.N1 = Data(ConstantTable2.ConstantHashValue(12), Iter)
                If Sol.N1 < ConstantTable2.ConstantKeyValue(0) Then Sol.N1 = ConstantTable2.ConstantKeyValue(0)
                ' The ratio is applied to N1 after the clamp and then rounded up, so N2 is always
                ' a whole number.
                Sol.N2 = Math.Ceiling(Sol.N1 * Data(ConstantTable2.ConstantHashValue(7), Iter))

            Case 2   'Fraction of the total sample that is in group 1
                ' Here row 12 holds the total and row 7 holds the group-1 share. The share is
                ' scaled by table entry 10, and the product is rounded up to give N1.
                Sol.N1 = Math.Ceiling(Data(ConstantTable2.ConstantHashValue(12), Iter) * Data(ConstantTable2.ConstantHashValue(7), Iter) / ConstantTable2.ConstantKeyValue(10))
                If Sol.N1 < ConstantTable2.ConstantKeyValue(0) Then Sol.N1 = ConstantTable2.ConstantKeyValue(0)
                ' N2 is the remainder of the total. Abs keeps N2 from going negative when rounding
                ' or the clamp pushes N1 above the total.
                Sol.N2 = Math.Abs(Data(ConstantTable2.ConstantHashValue(12), Iter) - Sol.N1)
        End Select

        Sol.N = Sol.N1 + Sol.N2

        '+------------------------------------------------------------------------------+
        '|  End Set Up relative for N1 and N2 for GD
        '+------------------------------------------------------------------------------+

        SolveForWhich = Sol.SolveFor
        ' The hazard conversion runs only for these SolveFor codes; for any other code Sol.HR, L0,
        ' L1, M0, M1, S0 and S1 keep the values they had on entry, and no Data rows are written.
        Select Case SolveForWhich
            Case ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(12) To ConstantTable2.ConstantHashValue(12) + ConstantTable2.ConstantHashValue(1)

                ' Every derived value starts at table entry 9, so any value that a branch below
                ' cannot compute (a non-positive input) keeps entry 9 and is written back to Data
                ' as it stands.
                Sol.HR = ConstantTable2.ConstantKeyValue(9)
                Sol.L0 = ConstantTable2.ConstantKeyValue(9)
                Sol.L1 = ConstantTable2.ConstantKeyValue(9)
                Sol.M0 = ConstantTable2.ConstantKeyValue(9)
                Sol.M1 = ConstantTable2.ConstantKeyValue(9)
                Sol.S0 = ConstantTable2.ConstantKeyValue(9)
                Sol.S1 = ConstantTable2.ConstantKeyValue(9)

                ' LinType picks which two rows (24 and 6) were entered. Each branch then derives
                ' the remaining quantities from them, and every log or division is guarded by a
                ' comparison against table entry 5.
                Select Case Sol.LinType         'linearization type
                    Case 0  'Lambda 0 and Lambda 1
                        Sol.L0 = Data(ConstantTable2.ConstantHashValue(24), Iter)    'value of Lambda 0
                        Sol.L1 = Data(ConstantTable2.ConstantHashValue(6), Iter)     'value of Lambda 1
                        ' The hazard ratio is treatment over control, so L0 = 0.1 and L1 = 0.05
                        ' give HR = 0.5.
                        If Sol.L0 > ConstantTable2.ConstantKeyValue(5) And Sol.L1 > ConstantTable2.ConstantKeyValue(5) Then Sol.HR = Sol.L1 / Sol.L0
                        If Sol.L0 > ConstantTable2.ConstantKeyValue(5) Then Sol.M0 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / Sol.L0
                        If Sol.L1 > ConstantTable2.ConstantKeyValue(5) Then Sol.M1 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / Sol.L1
                        ' S0 = Exp(-L0) is the survival at one time unit under a constant hazard.
                        ' Unlike case 5, branches 0 to 3 do not use T0 here.
                        If Sol.L0 > ConstantTable2.ConstantKeyValue(5) Then Sol.S0 = Math.Exp(-Sol.L0)
                        If Sol.L1 > ConstantTable2.ConstantKeyValue(5) Then Sol.S1 = Math.Exp(-Sol.L1)

                    Case 1  'Lambda 0 and Hazard Rate Ratio
                        Sol.L0 = Data(ConstantTable2.ConstantHashValue(24), Iter)    'value of Lambda 0
                        Sol.HR = Data(ConstantTable2.ConstantHashValue(6), Iter)     'value of Hazard Rate Ratio
                        ' L1 is found by scaling L0 by the ratio, so L0 = 0.2 and HR = 0.5 give L1
                        ' = 0.1.
                        If Sol.L0 > ConstantTable2.ConstantKeyValue(5) And Sol.HR > ConstantTable2.ConstantKeyValue(5) Then Sol.L1 = Sol.L0 * Sol.HR
                        If Sol.L0 > ConstantTable2.ConstantKeyValue(5) Then Sol.M0 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / Sol.L0
                        If Sol.L1 > ConstantTable2.ConstantKeyValue(5) Then Sol.M1 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / Sol.L1
                        If Sol.L0 > ConstantTable2.ConstantKeyValue(5) Then Sol.S0 = Math.Exp(-Sol.L0)
                        If Sol.L1 > ConstantTable2.ConstantKeyValue(5) Then Sol.S1 = Math.Exp(-Sol.L1)

                    Case 2  'Median 0 and Median 1
                        Sol.M0 = Data(ConstantTable2.ConstantHashValue(24), Iter)    'value of Median 0
                        Sol.M1 = Data(ConstantTable2.ConstantHashValue(6), Iter)     'value of Median 1
                        ' Only a median above table entry 5 is turned into a hazard. Otherwise L0
                        ' keeps the table entry 9 default, and HR and S0 below are skipped.
                        If Sol.M0 > ConstantTable2.ConstantKeyValue(5) Then
                            dum1 = Sol.M0
                            If dum1 > ConstantTable2.ConstantKeyValue(5) Then Sol.L0 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / dum1
                        End If
                        If Sol.M1 > ConstantTable2.ConstantKeyValue(5) Then
                            dum1 = Sol.M1
                            If dum1 > ConstantTable2.ConstantKeyValue(5) Then Sol.L1 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / dum1
                        End If
                        ' HR is computed only once both medians have produced hazards.
                        If Sol.L0 > ConstantTable2.ConstantKeyValue(5) And Sol.L1 > ConstantTable2.ConstantKeyValue(5) Then Sol.HR = Sol.L1 / Sol.L0
                        If Sol.L0 > ConstantTable2.ConstantKeyValue(5) Then Sol.S0 = Math.Exp(-Sol.L0)
                        If Sol.L1 > ConstantTable2.ConstantKeyValue(5) Then Sol.S1 = Math.Exp(-Sol.L1)

                    Case 3  'Median 0 and Hazard Rate Ratio
                        Sol.M0 = Data(ConstantTable2.ConstantHashValue(24), Iter)    'value of Median 0
                        Sol.HR = Data(ConstantTable2.ConstantHashValue(6), Iter)     'value of Hazard Rate Ratio
                        If Sol.M0 > ConstantTable2.ConstantKeyValue(5) Then
                            dum1 = Sol.M0
                            If dum1 > ConstantTable2.ConstantKeyValue(5) Then Sol.L0 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / dum1
                        End If
                        ' L1 exists only when both the median-derived L0 and the entered HR pass
                        ' the guard. M1 and S1 are then derived from L1.
                        If Sol.L0 > ConstantTable2.ConstantKeyValue(5) And Sol.HR > ConstantTable2.ConstantKeyValue(5) Then Sol.L1 = Sol.L0 * Sol.HR
                        If Sol.L1 > ConstantTable2.ConstantKeyValue(5) Then Sol.M1 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / Sol.L1
                        If Sol.L0 > ConstantTable2.ConstantKeyValue(5) Then Sol.S0 = Math.Exp(-Sol.L0)
                        If Sol.L1 > ConstantTable2.ConstantKeyValue(5) Then Sol.S1 = Math.Exp(-Sol.L1)

                    Case 4 'Survival at time T0 for both groups
                        Sol.S0 = Data(ConstantTable2.ConstantHashValue(24), Iter)
                        Sol.S1 = Data(ConstantTable2.ConstantHashValue(6), Iter)
                        ' Sol.T0 is not read from Data in this routine, so these survival branches
                        ' rely on the T0 the caller already placed in Sol.
                        If Sol.S0 > ConstantTable2.ConstantKeyValue(5) And Sol.S1 > ConstantTable2.ConstantKeyValue(5) And Sol.T0 > ConstantTable2.ConstantKeyValue(5) Then
                            dum1 = ConstantTable2.ConstantKeyValue(5)
                            If Sol.T0 > ConstantTable2.ConstantKeyValue(5) Then dum1 = Sol.T0
                            If dum1 > ConstantTable2.ConstantKeyValue(5) Then
                                ' Under a constant hazard, survival S at time T0 gives hazard
                                ' -Log(S)/T0. For example, S0 = 0.5 at T0 = 2 gives L0 = 0.3466.
                                Sol.L0 = -Math.Log(Sol.S0) / dum1
                                Sol.L1 = -Math.Log(Sol.S1) / dum1
                                If Sol.L0 > ConstantTable2.ConstantKeyValue(5) And Sol.L1 > ConstantTable2.ConstantKeyValue(5) Then
                                    Sol.HR = Sol.L1 / Sol.L0
                                Else
                                    Sol.HR = ConstantTable2.ConstantKeyValue(9)
                                End If
                            End If
                        End If
                        ' S0 and S1 stay as entered in this branch; only HR and the medians are
                        ' derived from the computed hazards.
                        If Sol.L0 > ConstantTable2.ConstantKeyValue(5) And Sol.L1 > ConstantTable2.ConstantKeyValue(5) Then Sol.HR = Sol.L1 / Sol.L0
                        If Sol.L0 > ConstantTable2.ConstantKeyValue(5) Then Sol.M0 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / Sol.L0
                        If Sol.L1 > ConstantTable2.ConstantKeyValue(5) Then Sol.M1 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / Sol.L1

                    Case 5 'Survival at time T0 with Hazard Rate Ratio
                        Sol.S0 = Data(ConstantTable2.ConstantHashValue(24), Iter)
                        Sol.HR = Data(ConstantTable2.ConstantHashValue(6), Iter)
                        If Sol.S0 > ConstantTable2.ConstantKeyValue(5) And Sol.HR > ConstantTable2.ConstantKeyValue(5) And Sol.T0 > ConstantTable2.ConstantKeyValue(5) Then
                            dum1 = ConstantTable2.ConstantKeyValue(5)
                            If Sol.T0 > ConstantTable2.ConstantKeyValue(5) Then dum1 = Sol.T0
                            ' L0 comes from the entered survival at T0. L1 then follows from HR,
                            ' and S1 is projected back to the same T0.
                            If dum1 > ConstantTable2.ConstantKeyValue(5) Then Sol.L0 = -Math.Log(Sol.S0) / dum1
                        End If
                        If Sol.L0 > ConstantTable2.ConstantKeyValue(5) And Sol.HR > ConstantTable2.ConstantKeyValue(5) Then Sol.L1 = Sol.L0 * Sol.HR
                        ' In this branch S1 is the survival at T0, not at one time unit as in
                        ' branches 0 to 3.
                        If Sol.L1 > ConstantTable2.ConstantKeyValue(5) And Sol.T0 > ConstantTable2.ConstantKeyValue(5) Then Sol.S1 = Math.Exp(-Sol.L1 * Sol.T0)
                        If Sol.L0 > ConstantTable2.ConstantKeyValue(5) Then Sol.M0 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / Sol.L0
                        If Sol.L1 > ConstantTable2.ConstantKeyValue(5) Then Sol.M1 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / Sol.L1

                End Select

                ' The completed values go back into the same column, so the grid shows the derived
                ' hazards, medians and survivals next to the entered pair.
                Data(ConstantTable2.ConstantHashValue(3), Iter) = Sol.HR

                Data(ConstantTable2.ConstantHashValue(120), Iter) = Sol.L0
                Data(ConstantTable2.ConstantHashValue(31), Iter) = Sol.M0
                Data(ConstantTable2.ConstantHashValue(18), Iter) = Sol.S0
                Data(ConstantTable2.ConstantHashValue(4), Iter) = Sol.L1
                Data(ConstantTable2.ConstantHashValue(48), Iter) = Sol.M1
                Data(ConstantTable2.ConstantHashValue(67), Iter) = Sol.S1
                ' ET is not computed in this routine, so the value written is whatever Sol.ET held
                ' on entry, such as a result from an earlier LOGRANK2GD_S call.
                Data(ConstantTable2.ConstantHashValue(121), Iter) = Sol.ET

        End Select  'the case statement for solving for different variables

        '+-------{Add these to reset values}-----------+
        Sol.Old1 = ConstantTable2.ConstantKeyValue(9)
        Sol.Old2 = ConstantTable2.ConstantKeyValue(9)

    End Sub

    ''' <summary>
    ''' Computes power from Sol.L0, L1, HR, Ta, Tf, W, N1, N2, Alpha and AltHypo. It also sets P0,
    ''' P1, E1, E2, ET and N; the search routines read only PowerTrial.
    ''' </summary>
    Private Sub LOGRANK2GD_S(ByRef Sol As PowerTypes.LogRank2GdType)
        'This subroutine will calculate the power for the current
        '   variable values (given in Sol).  This will be part of a
        '   series of calls to power, so no report writing (or input
        '   screen updating) is included.

        'Output variables are:
        'Sol.PowerTrial - This is what we are interested in.

        'Define Variables
        Dim ZValA As Double
        Dim ZValB As Double
        Dim VarA As Double
        Dim N1 As Double
        Dim N2 As Double
        Dim Loss1 As Double
        Dim Loss2 As Double
        Dim QStar As Double

        ' If either hazard is at or below table entry 5, no events can be computed and power is
        ' set to table entry 5.
        If Sol.L1 > ConstantTable2.ConstantKeyValue(5) And Sol.L0 > ConstantTable2.ConstantKeyValue(5) Then

            Dim dLineSearchAdjust As Double = ConstantTable2.ConstantKeyValue(0)
            ' When AltHypo equals code 12, alpha is divided by table entry 8 before the quantile
            ' is taken. Otherwise it is divided by table entry 0.
            If Sol.AltHypo = ConstantTable2.ConstantHashValue(12) Then
                dLineSearchAdjust = ConstantTable2.ConstantKeyValue(8)
            End If
            Dim PStar As Double
            Dim Mu2 As Double
            Dim Mu1 As Double = ConstantTable2.ConstantKeyValue(0) - Sol.Alpha / dLineSearchAdjust

            ZValB = ApproximationMath.StandardNormalQuantile(Mu1)
            ' The difference of exponentials divided by L1*Ta (next line) is the mean of
            ' Exp(-L1*t) over follow-up times t from Tf to Ta+Tf. For L1 = 0.1, Tf = 2 and Ta = 3
            ' the difference is 0.8187 - 0.6065 = 0.2122, and dividing by 0.3 gives 0.7074. If Ta
            ' is zero, numerator and denominator are both zero and the result is NaN.
            Sol.P1 = Math.Exp(-Sol.L1 * Sol.Tf) - Math.Exp(-Sol.L1 * (Sol.Ta + Sol.Tf))
            Sol.P1 = ConstantTable2.ConstantKeyValue(0) - Sol.P1 / (Sol.L1 * Sol.Ta)
            Sol.P0 = Math.Exp(-Sol.L0 * Sol.Tf) - Math.Exp(-Sol.L0 * (Sol.Ta + Sol.Tf))
            Sol.P0 = ConstantTable2.ConstantKeyValue(0) - Sol.P0 / (Sol.L0 * Sol.Ta)
            ' W is used as the fraction of each group lost, so N1 = 100 with W = 0.1 leaves 90
            ' subjects who can contribute events.
            Loss1 = Sol.N1 * Sol.W
            Loss2 = Sol.N2 * Sol.W
            N1 = Sol.N1 - Loss1
            N2 = Sol.N2 - Loss2

            'make sure N1 and N2 arent less than 0
            If N1 < ConstantTable2.ConstantKeyValue(0) Then N1 = ConstantTable2.ConstantKeyValue(0)
            If Sol.N1 = ConstantTable2.ConstantKeyValue(5) Then N1 = ConstantTable2.ConstantKeyValue(5)
            If N2 < ConstantTable2.ConstantKeyValue(0) Then N2 = ConstantTable2.ConstantKeyValue(0)
            If Sol.N2 = ConstantTable2.ConstantKeyValue(5) Then N2 = ConstantTable2.ConstantKeyValue(5)

            ' Group-1 subjects are paired with P1 (from L1) and group-2 subjects with P0 (from
            ' L0), giving the expected event counts in each group.
            PStar = N1 * Sol.P1
            QStar = N2 * Sol.P0
            Dim DStar As Double = Sol.N1 / (Sol.N1 + Sol.N2)
            Mu2 = Sol.N2 / (Sol.N1 + Sol.N2)
            Sol.N = Sol.N1 + Sol.N2
            Sol.E1 = PStar
            Sol.E2 = QStar
            Sol.ET = PStar + QStar
            ' The scale factor combines the two expected event counts through the sum of their
            ' reciprocals. Abs keeps Sqrt defined when that sum is negative.
            VarA = Math.Sqrt(Math.Abs(ConstantTable2.ConstantKeyValue(0) / (ConstantTable2.ConstantKeyValue(0) / PStar + ConstantTable2.ConstantKeyValue(0) / QStar)))
            ' Sol.HR is used directly, not L1/L0, so it must be consistent with the hazards.
            ' Because of Abs, HR = 0.5 and HR = 2 both give 0.693 and therefore the same power.
            ZValA = Math.Abs(Math.Log(Sol.HR)) * VarA - ZValB
            Sol.PowerTrial = ApproximationMath.StandardNormalCdf(ZValA)

        Else
            Sol.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        End If

    End Sub

    ''' <summary>
    ''' Finds the smallest N1 reaching Sol.Power, with N2 tied to N1 through Omega according to
    ''' Sol.UseR. It brackets the answer with a growing upper bound, narrows the bracket, and then
    ''' writes the result and its recomputed power into Sol.
    ''' </summary>
    Private Sub LOGRANK2GD_N(ByVal Omega As Double, ByRef Sol As PowerTypes.LogRank2GdType)
        'Search for the sample size.

        Dim PowerLow As Double
        Dim PrevN1 As Double
        Dim PrevN2 As Double
        Dim N1L As Double = ConstantTable2.ConstantKeyValue(26)
        Dim N1H As Double = ConstantTable2.ConstantKeyValue(19)
        Dim TempSol As PowerTypes.LogRank2GdType
        Dim IFound As Integer
        Dim PSave As Double
        Dim DoLoop As Integer
        Dim PWR As Double
        Dim SearchLoop As Integer

        ' The search changes only the deep copy, so Sol keeps its inputs until a result is chosen.
        TempSol = CType(WindowHelpers.DeepCopy(Sol), PowerTypes.LogRank2GdType)
        IFound = ConstantTable2.ConstantHashValue(0)
        PSave = ConstantTable2.ConstantKeyValue(27)

        ' The upper bound starts at table entry 19 and grows by a factor of table entry 20 on each
        ' pass. N1L remembers the last size that fell short.
        For DoLoop = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)
            TempSol.N1 = N1H
            Select Case TempSol.UseR
                Case 0   'Specific N value
                    TempSol.N2 = Omega
                Case 1   'Ratio = N2/N1
                    TempSol.N2 = TempSol.N1 * Omega
                Case 2   'Fraction of the total sample that is in group 1
                    ' If N1 was taken as total times Omega over table entry 10, as in
                    ' LOGRANK2GD_P, then N2 = total - N1, which is N1*(entry 10 - Omega)/Omega.
                    TempSol.N2 = TempSol.N1 * (ConstantTable2.ConstantKeyValue(10) - Omega) / Omega
            End Select
            TempSol.N2 = Math.Ceiling(TempSol.N2)
            LOGRANK2GD_S(TempSol)
            ' If power is exactly unchanged after growing N1, it has stopped rising, and the
            ' search gives up with IFound reset.
            If PSave = TempSol.PowerTrial Then
                IFound = ConstantTable2.ConstantHashValue(0)
                Exit For
            End If
            PSave = TempSol.PowerTrial
            ' The first size that reaches the target becomes the upper end of the bracket.
            If TempSol.PowerTrial >= Sol.Power Then
                N1H = TempSol.N1
                IFound = ConstantTable2.ConstantHashValue(1)
                Exit For
            End If
            N1H *= ConstantTable2.ConstantKeyValue(20)
            N1L = TempSol.N1
            ' Growth stops once the last failing size passes GlobalState.SampleSizeCeiling. IFound
            ' is still unset then, so the failure branch runs.
            If N1L > GlobalState.SampleSizeCeiling Then Exit For
        Next DoLoop

        If IFound = ConstantTable2.ConstantHashValue(1) Then
            PWR = ConstantTable2.ConstantKeyValue(20)
            PowerLow = ConstantTable2.ConstantKeyValue(27)
            PrevN1 = ConstantTable2.ConstantKeyValue(27)
            PrevN2 = ConstantTable2.ConstantKeyValue(28)

            'Bisection search for the sample size.
            For SearchLoop = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
                ' Each step takes the bracket sum over table entry 8, rounded up so that sizes
                ' stay whole. For example, N1L = 40 and N1H = 80 test ceil(120 / entry 8).
                TempSol.N1 = (N1L + N1H) / ConstantTable2.ConstantKeyValue(8)
                TempSol.N1 = Math.Ceiling(TempSol.N1)
                Select Case TempSol.UseR
                    Case 0   'Specific N value
                        TempSol.N2 = Omega
                    Case 1   'Ratio = N2/N1
                        TempSol.N2 = TempSol.N1 * Omega
                    Case 2   'Fraction of the total sample that is in group 1
                        TempSol.N2 = TempSol.N1 * (ConstantTable2.ConstantKeyValue(10) - Omega) / Omega
                End Select
                TempSol.N2 = Math.Ceiling(TempSol.N2)
                TempSol.N = TempSol.N1 + TempSol.N2
                ' Once rounding repeats the previous pair, the bracket can no longer shrink, so
                ' the loop stops.
                If TempSol.N1 = PrevN1 And TempSol.N2 = PrevN2 Then Exit For

                LOGRANK2GD_S(TempSol)
                ' Sizes that meet the target lower N1H, and sizes that fall short raise N1L, so
                ' N1H always holds a size known to reach the target.
                If TempSol.PowerTrial >= Sol.Power Then
                    N1H = TempSol.N1
                    PWR = TempSol.PowerTrial
                Else
                    N1L = TempSol.N1
                    PowerLow = TempSol.PowerTrial
                End If

                ' The loop also stops when the powers at the two ends differ by less than table
                ' entry 29.
                If PWR - PowerLow < ConstantTable2.ConstantKeyValue(29) Then Exit For

                PrevN1 = TempSol.N1
                PrevN2 = TempSol.N2
            Next SearchLoop

            'Solution found
            Sol.N1 = N1H
            ' N2 is rebuilt from the final N1H with the same rule used in the search, and
            ' LOGRANK2GD_S is run on Sol so that its events and power match that size.
            Select Case Sol.UseR
                Case 0   'Specific N value
                    Sol.N2 = Omega
                Case 1   'Ratio = N2/N1
                    Sol.N2 = Sol.N1 * Omega
                Case 2   'Fraction of the total sample that is in group 1
                    Sol.N2 = Sol.N1 * (ConstantTable2.ConstantKeyValue(10) - Omega) / Omega
            End Select
            Sol.N2 = Math.Ceiling(Sol.N2)
            LOGRANK2GD_S(Sol)

        Else
            ' On failure N1, Alpha, PowerTrial and BetaTrial are set to table entry 9. N2 is
            ' changed only when it depends on N1; a fixed N2 (UseR 0) is left as it was.
            Sol.N1 = ConstantTable2.ConstantKeyValue(9)
            Sol.Alpha = ConstantTable2.ConstantKeyValue(9)
            Sol.PowerTrial = ConstantTable2.ConstantKeyValue(9)
            Sol.BetaTrial = ConstantTable2.ConstantKeyValue(9)
            Select Case Sol.UseR
                Case 0   'Specific N value
                Case 1   'Ratio = N2/N1
                    Sol.N2 = ConstantTable2.ConstantKeyValue(9)
                Case 2   'Fraction of the total sample that is in group 1
                    Sol.N2 = ConstantTable2.ConstantKeyValue(9)
            End Select
        End If

        ' BetaTrial is table entry 0 minus PowerTrial unless the target power is table entry 9.
        If Sol.Power = ConstantTable2.ConstantKeyValue(9) Then
            Sol.BetaTrial = ConstantTable2.ConstantKeyValue(9)
        Else
            Sol.BetaTrial = ConstantTable2.ConstantKeyValue(0) - Sol.PowerTrial
        End If

    End Sub

    ''' <summary>
    ''' Searches for N2 with N1 held at its current value, using the same grow-then-narrow scheme as
    ''' LOGRANK2GD_N.
    ''' </summary>
    Private Sub LOGRANK2GD_N2(ByRef Sol As PowerTypes.LogRank2GdType)
        'Search for the sample size of group 2.

        'Define Variables
        Dim N2L As Double = ConstantTable2.ConstantKeyValue(26)
        Dim N2H As Double
        Dim TempSol As PowerTypes.LogRank2GdType
        Dim IFound As Integer
        Dim PSave As Double
        Dim DoLoop As Integer
        Dim PWR As Double
        Dim PowerLow As Double
        Dim PrevN1 As Double
        Dim PrevN2 As Double
        Dim SearchLoop As Integer

        N2H = ConstantTable2.ConstantKeyValue(19)
        ' UseR is set on the caller's record itself, not only on the copy, so after this call Sol
        ' treats N2 as a fixed count.
        Sol.UseR = ConstantTable2.ConstantHashValue(0)
        TempSol = CType(WindowHelpers.DeepCopy(Sol), PowerTypes.LogRank2GdType)
        IFound = ConstantTable2.ConstantHashValue(0)
        PSave = ConstantTable2.ConstantKeyValue(27)

        ' Each failing pass multiplies N2H by table entry 20. Identical power on two passes, or
        ' passing GlobalState.SampleSizeCeiling, ends the search without a result.
        For DoLoop = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)
            TempSol.N2 = N2H
            LOGRANK2GD_S(TempSol)
            If PSave = TempSol.PowerTrial Then
                IFound = ConstantTable2.ConstantHashValue(0)
                Exit For
            End If
            PSave = TempSol.PowerTrial
            If TempSol.PowerTrial >= Sol.Power Then
                N2H = TempSol.N2
                IFound = ConstantTable2.ConstantHashValue(1)
                Exit For
            End If
            N2H *= ConstantTable2.ConstantKeyValue(20)
            N2L = TempSol.N2
            If N2L > GlobalState.SampleSizeCeiling Then Exit For
        Next DoLoop

        If IFound = ConstantTable2.ConstantHashValue(1) Then
            PWR = ConstantTable2.ConstantKeyValue(20)
            PowerLow = ConstantTable2.ConstantKeyValue(27)
            PrevN1 = ConstantTable2.ConstantKeyValue(27)
            PrevN2 = ConstantTable2.ConstantKeyValue(28)

            'Bisection search for the sample size.
            For SearchLoop = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
                TempSol.N2 = (N2L + N2H) / ConstantTable2.ConstantKeyValue(8)
                TempSol.N2 = Math.Ceiling(TempSol.N2)
                If TempSol.N1 = PrevN1 And TempSol.N2 = PrevN2 Then Exit For

                LOGRANK2GD_S(TempSol)
                If TempSol.PowerTrial >= Sol.Power Then
                    N2H = TempSol.N2
                    PWR = TempSol.PowerTrial
                Else
                    N2L = TempSol.N2
                    PowerLow = TempSol.PowerTrial
                End If

                ' The same power-gap tolerance, table entry 29, ends the narrowing as in
                ' LOGRANK2GD_N.
                If PWR - PowerLow < ConstantTable2.ConstantKeyValue(29) Then Exit For

                PrevN1 = TempSol.N1
                PrevN2 = TempSol.N2
            Next SearchLoop

            ' N2H is the smallest tested N2 known to reach the target. Running LOGRANK2GD_S on Sol
            ' makes its events and power match that size.
            Sol.N2 = N2H
            LOGRANK2GD_S(Sol)

        Else
            ' On failure N2, Alpha, PowerTrial and BetaTrial are set to table entry 9. BetaTrial
            ' is then set again by the test below.
            Sol.N2 = ConstantTable2.ConstantKeyValue(9)
            Sol.Alpha = ConstantTable2.ConstantKeyValue(9)
            Sol.PowerTrial = ConstantTable2.ConstantKeyValue(9)
            Sol.BetaTrial = ConstantTable2.ConstantKeyValue(9)
        End If

        If Sol.Power = ConstantTable2.ConstantKeyValue(9) Then
            Sol.BetaTrial = ConstantTable2.ConstantKeyValue(9)
        Else
            Sol.BetaTrial = ConstantTable2.ConstantKeyValue(0) - Sol.PowerTrial
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Each value from 0 to 31 belongs to exactly one member, but the values are not in declaration
    ''' order. M2 and S2 sit one below M1 and S1, and BetaTrial (22) and Old2 (31) are out of
    ''' sequence.
    ''' </summary>
    Private Enum SolverField As Integer
        None = 0
        Power = 1
        Alpha = 2
        Beta = 3
        T = 4
        Ta = 5
        Tf = 6
        T0 = 7
        N = 8
        W = 9
        Iter = 10
        BetaTrial = 22
        E1 = 11
        M1 = 13
        M2 = 12
        S1 = 15
        S2 = 14
        E2 = 16
        ET = 17
        PowerTrial = 18
        Old1 = 19
        Old2 = 31
        Finish = 23
        Iteration = 20
        Alpha2 = 21
        H0 = 24
        H1 = 25
        Hazard = 26
        N1 = 27
        Sample = 28
        R = 29
        Ratio = 30
    End Enum

End Module
