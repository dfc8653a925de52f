''' <summary>
''' Turns one row of a design table into a detailed request record, evaluates a normal-approximation
''' power for given group sizes, and searches for the smallest group size that reaches the requested
''' power. SetupTrialConfiguration must run first, because it fills P2, P10, P11, Alpha, Power and
''' the rounded sizes that the other routines read. ComputePowerTrial is the one evaluation step.
''' SolveSampleSizeN1 and SolveSampleSizeN2 call it repeatedly on a deep copy of the record: they
''' grow a trial size until power is reached, then narrow the gap between a failing size and a
''' passing size. BuildVariableNames separately maps an index list onto a name array.
''' </summary>
Module PowerCalc
    Private Enum SolverStep As Integer
        Initial = 1
        N1 = 2
        Probe = 3
        Bound = 6
        P0 = 7
        Limit = 8
        Adjust = 9
        Settle = 5
        Verify = 17
        Report = 18
        Retry = 21
        Commit = 22
        Complete = 24
    End Enum

    Private Enum PanelField As Integer
        H1 = 1
        Start = 2
        Check = 3
        Refine = 4
        N1 = 5
        Finish = 6
        H0 = 7
        Test = 8
    End Enum

    ''' <summary>
    ''' Decodes the index array into a list of independent variable names
    ''' to be used in the text control and Output spreadsheets.
    ''' </summary>
    ''' <param name="PList">An integer valued array containing pointers to the array of independent variable names</param>
    ''' <param name="VariableName">An array containing the set of independent variable names</param>
    ''' <param name="ETxt">An array of the names of the independent variables</param>
    ''' <param name="NInd">The number of independent variables</param>
    Private Sub BuildVariableNames(ByRef PList() As Integer,
                                   ByRef VariableName() As String,
                                   ByRef ETxt() As String,
                                   ByRef NInd As Integer)
        ' NInd comes from the length of PList, so the output array is sized by the index list and
        ' not by VariableName. Every PList entry must be a valid index into VariableName, or the
        ' lookup throws.
        NInd = PList.Count()
        ReDim ETxt(NInd - ConstantTable2.ConstantHashValue(1))

        For I As Integer = ConstantTable2.ConstantHashValue(0) To NInd - ConstantTable2.ConstantHashValue(1)
            Dim J As Integer = PList(I)
            ETxt(I) = VariableName(J)
        Next I
    End Sub

    ''' <summary>
    ''' Loads the trial values of one design row and derives the VE or CM configuration
    ''' and the group sizes from them.
    ''' </summary>
    Private Sub SetupTrialConfiguration(ByRef CrossGrH As Integer,
                                        ByRef cols As Integer,
                                        ByRef irow1 As Integer,
                                        ByRef N1 As Double,
                                        ByRef N2 As Double,
                                        ByRef ReqD As PowerTypes.VEDetailType,
                                        ByRef Val As Double(,),
                                        ByRef KeyD As PowerTypes.VEType)
        Dim VETP1 As Double
        Dim VL1 As Double, VL2 As Double
        Dim RVal As Integer

        ' CrossGrH and cols are only reset here; every other result goes into ReqD.
        CrossGrH = ConstantTable2.ConstantHashValue(0)
        cols = ConstantTable2.ConstantHashValue(0)

        ' ReqD is ByRef, so clearing Finish and iter keeps values from an earlier row from
        ' carrying into this one.
        ReqD.Finish = ConstantTable2.ConstantHashValue(0)
        ReqD.iter = ConstantTable2.ConstantHashValue(0)
        ReqD.VEinput = KeyD.VEinput
        ' Each request value is read from column irow1 of Val, with the first index choosing the
        ' quantity through table constants, so Val holds quantities in its first dimension and
        ' design rows in its second.
        ReqD.P2 = Val(ConstantTable2.ConstantHashValue(2), irow1)
        ReqD.Alpha = Val(ConstantTable2.ConstantHashValue(12), irow1)
        ReqD.Power = Val(ConstantTable2.ConstantHashValue(7), irow1)
        ' Beta is derived from Power rather than read, so it stays consistent with the requested
        ' power for this row.
        ReqD.Beta = ConstantTable2.ConstantKeyValue(0) - ReqD.Power
        ReqD.H1 = Val(ConstantTable2.ConstantHashValue(1), irow1)
        ReqD.H0 = Val(ConstantTable2.ConstantHashValue(6), irow1)
        ReqD.UseR = KeyD.UseR

        ' VEinput selects how H1 and H0 are read: the first branch treats them as VE values and
        ' derives P11 and P10 from P2, the second takes them as P11 and P10 and derives VE1 and
        ' VE0 back from P2; any other value leaves those fields untouched.
        RVal = ReqD.VEinput

        If RVal = 0 Then
            'Compute VE Config
            If ReqD.H1 = ConstantTable2.ConstantKeyValue(9) Then
                ' When H1 equals the ConstantKeyValue(9) value, P11 and VE1 both take that value
                ' and the sub returns before the size columns are read, so N1 and N2 keep whatever
                ' ReqD already held.
                ReqD.P11 = ConstantTable2.ConstantKeyValue(9)
                ReqD.VE1 = ConstantTable2.ConstantKeyValue(9)
                Exit Sub
            End If
            ReqD.VE1 = ReqD.H1
            ReqD.P11 = (ConstantTable2.ConstantKeyValue(0) - ReqD.VE1) * ReqD.P2
            If ReqD.H0 = ConstantTable2.ConstantKeyValue(9) Then
                ReqD.P10 = ConstantTable2.ConstantKeyValue(9)
                ReqD.VE0 = ConstantTable2.ConstantKeyValue(9)
                Exit Sub
            End If
            ReqD.VE0 = ReqD.H0
            ReqD.P10 = (ConstantTable2.ConstantKeyValue(0) - ReqD.VE0) * ReqD.P2
            ' Each range test yields 0 when the value is at or below the lower bound or at or
            ' above the upper bound, then compares that flag with a table constant; on a match the
            ' pair is overwritten, Ecode is set and the sub returns, again without reading group
            ' sizes.
            If (If(ReqD.P11 <= ConstantTable2.ConstantKeyValue(5), 0, 1) = ConstantTable2.ConstantHashValue(0)) Or
               (If(ReqD.P11 >= ConstantTable2.ConstantKeyValue(0), 0, 1) = ConstantTable2.ConstantHashValue(0)) Then
                ReqD.P11 = ConstantTable2.ConstantKeyValue(9)
                ReqD.VE1 = ConstantTable2.ConstantKeyValue(9)
                ReqD.Ecode = ConstantTable2.ConstantHashValue(1)
                Exit Sub
            End If
            If (If(ReqD.P10 <= ConstantTable2.ConstantKeyValue(5), 0, 1) = ConstantTable2.ConstantHashValue(0)) Or
               (If(ReqD.P10 >= ConstantTable2.ConstantKeyValue(0), 0, 1) = ConstantTable2.ConstantHashValue(0)) Then
                ReqD.P10 = ConstantTable2.ConstantKeyValue(9)
                ReqD.VE0 = ConstantTable2.ConstantKeyValue(9)
                ReqD.Ecode = ConstantTable2.ConstantHashValue(1)
                Exit Sub
            End If
        ElseIf RVal = ConstantTable2.ConstantHashValue(1) Then
            'Compute CM Config
            ReqD.P11 = ReqD.H1
            If (If(ReqD.P11 <= ConstantTable2.ConstantKeyValue(5), 0, 1) = ConstantTable2.ConstantHashValue(0)) Or
               (If(ReqD.P11 >= ConstantTable2.ConstantKeyValue(0), 0, 1) = ConstantTable2.ConstantHashValue(0)) Then
                ReqD.P11 = ConstantTable2.ConstantKeyValue(9)
                ReqD.VE1 = ConstantTable2.ConstantKeyValue(9)
                ReqD.Ecode = ConstantTable2.ConstantHashValue(1)
                Exit Sub
            End If
            ' VE1 is recovered by inverting the product used in the VE branch, which divides by
            ' P2; with Double arithmetic a zero P2 gives an infinite or NaN VE1 rather than an
            ' exception.
            ReqD.VE1 = ConstantTable2.ConstantKeyValue(0) - ReqD.P11 / ReqD.P2
            ReqD.P10 = ReqD.H0
            If (If(ReqD.P10 <= ConstantTable2.ConstantKeyValue(5), 0, 1) = ConstantTable2.ConstantHashValue(0)) Or
               (If(ReqD.P10 >= ConstantTable2.ConstantKeyValue(0), 0, 1) = ConstantTable2.ConstantHashValue(0)) Then
                ReqD.P10 = ConstantTable2.ConstantKeyValue(9)
                ReqD.VE0 = ConstantTable2.ConstantKeyValue(9)
                ReqD.Ecode = ConstantTable2.ConstantHashValue(1)
                Exit Sub
            End If
            ReqD.VE0 = ConstantTable2.ConstantKeyValue(0) - ReqD.P10 / ReqD.P2
        End If

        ' Sizes are read only when no early exit above has fired.
        ReqD.N1 = Val(ConstantTable2.ConstantHashValue(15), irow1)
        ReqD.N2 = Val(ConstantTable2.ConstantHashValue(8), irow1)

        ' UseR decides how the two size columns become integer sizes. Case 0 rounds both
        ' independently. Case 1 treats the second column as a ratio on the rounded N1. Case 2
        ' takes a share of rounded N1 scaled by the second column over a table constant, and VL2
        ' is the remainder. Example for case 1: columns 50 and 1.5 give VL1 50 and VL2 75, when
        ' the clamp does not apply.
        Select Case KeyD.UseR
            Case 0
                VL1 = NumericHelpers.RoundHalfAway(ReqD.N1)
                ' The clamp holds N1 at or above a table floor; in case 0, N2 has no such clamp.
                If VL1 < ConstantTable2.ConstantKeyValue(0) Then VL1 = ConstantTable2.ConstantKeyValue(0)
                VL2 = NumericHelpers.RoundHalfAway(ReqD.N2)
            Case 1
                VL1 = NumericHelpers.RoundHalfAway(ReqD.N1)
                If VL1 < ConstantTable2.ConstantKeyValue(0) Then VL1 = ConstantTable2.ConstantKeyValue(0)
                VETP1 = VL1 * ReqD.N2
                VL2 = System.Math.Abs(NumericHelpers.RoundHalfAway(VETP1))
            Case 2
                VETP1 = NumericHelpers.RoundHalfAway(ReqD.N1) * ReqD.N2 / ConstantTable2.ConstantKeyValue(10)
                VL1 = System.Math.Abs(NumericHelpers.RoundHalfAway(VETP1))
                If VL1 < ConstantTable2.ConstantKeyValue(0) Then VL1 = ConstantTable2.ConstantKeyValue(0)
                VL2 = System.Math.Abs(NumericHelpers.RoundHalfAway(ReqD.N1) - VL1)
        End Select
        ReqD.N1 = VL1
        ReqD.N2 = VL2

        ' Old1 and Old2 are reset to the ConstantKeyValue(9) value so no earlier row's values
        ' remain.
        ReqD.Old1 = ConstantTable2.ConstantKeyValue(9)
        ReqD.Old2 = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Calculates the trial power and beta for the current group sizes.
    ''' </summary>
    Private Sub ComputePowerTrial(ByRef ReqD As PowerTypes.VEDetailType,
                                  ByRef pannelForm As PASS_2025.PanelFrm)

        Dim TP0 As Double, TP1 As Double, Old21 As Double, Old20 As Double, Y As Double, Z As Double
        ' The critical value is recomputed from the current Alpha on every call and stored on
        ' ReqD.
        ReqD.ZCrit = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - ReqD.Alpha)

        ' TP2 and TP0 scale N1 by P10 and P11, and TP1 scales N2 by P2. Old20 and Old21 are the
        ' first group's share of the combined count under P10 and under P11. Example: N1 100, N2
        ' 100, P2 0.04, P11 0.02 and P10 0.04 give TP0 2, TP1 4 and TP2 4, so Old21 is 2/6 and
        ' Old20 is 4/8.
        Dim TP2 As Double = ReqD.N1 * ReqD.P10
        TP1 = ReqD.N2 * ReqD.P2
        TP0 = ReqD.N1 * ReqD.P11
        Old21 = TP0 / (TP0 + TP1)
        Old20 = TP2 / (TP2 + TP1)

        ' Z combines the critical value scaled by the spread under Old20 with the shift from Old21
        ' to Old20, weighted by the square root of TP0+TP1; Abs keeps Sqrt from returning NaN when
        ' a product turns negative.
        Z = ReqD.ZCrit * System.Math.Sqrt(System.Math.Abs(Old20 * (ConstantTable2.ConstantKeyValue(0) - Old20)))
        Z -= System.Math.Sqrt(System.Math.Abs(TP0 + TP1)) * (Old20 - Old21)
        Y = System.Math.Sqrt(System.Math.Abs(Old21 * (ConstantTable2.ConstantKeyValue(0) - Old21)))

        ' The negated comparison also catches NaN, which appears when TP0+TP1 is zero; then, or
        ' when Y is at or below the table bound, fixed constants are stored instead of dividing by
        ' Y.
        If Not (Y > ConstantTable2.ConstantKeyValue(5)) Then
            ReqD.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            ReqD.BetaTrial = ConstantTable2.ConstantKeyValue(0)
            Exit Sub
        End If

        Z /= Y
        ' PowerTrial is a table constant minus the normal CDF at Z, and BetaTrial is derived from
        ' PowerTrial the same way.
        ReqD.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(Z)
        ReqD.BetaTrial = ConstantTable2.ConstantKeyValue(0) - ReqD.PowerTrial
    End Sub

    ''' <summary>
    ''' Finds the minimum sample size N1 that reaches the requested power, with N2 derived
    ''' from N1 and RR according to UseR.
    ''' </summary>
    Private Sub SolveSampleSizeN1(ByVal RR As Double,
                                  ByRef ReqD As PowerTypes.VEDetailType,
                                  ByRef PL As PASS_2025.PanelFrm)
        Dim TZ1 As Double, TRY10 As Double, TRY11 As Double
        ' Old2 tracks the largest size known to miss the target and T the current candidate; both
        ' start from table constants.
        Dim Old2 As Double = ConstantTable2.ConstantKeyValue(0)
        Dim T As Double = ConstantTable2.ConstantKeyValue(19)
        Dim reqD1 As PowerTypes.VEDetailType
        Dim JJ As Integer

        ' Trials run on a deep copy, so the caller's record is replaced only when a passing size
        ' is found; on failure only three fields change.
        reqD1 = CType(WindowHelpers.DeepCopy(ReqD), PowerTypes.VEDetailType)

        JJ = ConstantTable2.ConstantHashValue(0)
        ' The growth stage multiplies T by a table constant each pass until trial power reaches
        ' ReqD.Power, keeping the previous failing size in Old2. It stops early once that size
        ' exceeds GlobalState.MaxTL, and when this happens or the passes run out, JJ stays unset.
        For J As Integer = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(149)
            reqD1.N1 = T
            ' N2 follows N1 by the UseR rule: 0 keeps N2 at RR, 1 makes it RR times N1, and 2
            ' scales N1 by a table constant minus RR, over RR. Example for case 1: RR 2 and N1 40
            ' give N2 80.
            Select Case reqD1.UseR
                Case 0
                    reqD1.N2 = RR
                Case 1
                    reqD1.N2 = reqD1.N1 * RR
                Case 2
                    reqD1.N2 = reqD1.N1 * (ConstantTable2.ConstantKeyValue(10) - RR) / RR
            End Select

            ComputePowerTrial(reqD1, PL)

            If reqD1.PowerTrial >= ReqD.Power Then
                'Power value exceeds User Input so get results and exit
                T = reqD1.N1
                JJ = ConstantTable2.ConstantHashValue(1)
                Exit For
            End If
            T *= ConstantTable2.ConstantKeyValue(8)
            Old2 = reqD1.N1
            If Old2 > GlobalState.MaxTL Then Exit For
        Next J

        'Solve for minimum sample size N1 which matches User Power Requirement (ReqD.Power)
        If JJ = ConstantTable2.ConstantHashValue(1) Then
            ' TZ0 and TZ1 hold the power at the passing bound T and at the failing bound Old2;
            ' until both bounds have been tested, one of them still holds its starting constant.
            Dim TZ0 As Double = ConstantTable2.ConstantKeyValue(20)
            Dim PowDiff As Double

            TZ1 = ConstantTable2.ConstantKeyValue(27)
            TRY10 = ConstantTable2.ConstantKeyValue(5)
            TRY11 = ConstantTable2.ConstantKeyValue(5)

            For Power_iter As Integer = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
                ' Each pass tries a rounded-up point between Old2 and T, dividing their sum by the
                ' same constant used for growth, and moves whichever bound that trial's power
                ' falls on.
                reqD1.N1 = System.Math.Ceiling((Old2 + T) / ConstantTable2.ConstantKeyValue(8))
                Select Case reqD1.UseR
                    Case 0
                        reqD1.N2 = RR
                    Case 1
                        reqD1.N2 = reqD1.N1 * RR
                    Case 2
                        reqD1.N2 = reqD1.N1 * (ConstantTable2.ConstantKeyValue(10) - RR) / RR
                End Select

                ComputePowerTrial(reqD1, PL)
                reqD1.Power = reqD1.PowerTrial

                If reqD1.Power >= ReqD.Power Then
                    'power too big
                    T = reqD1.N1
                    TZ0 = reqD1.Power
                Else
                    'power too small
                    Old2 = reqD1.N1
                    TZ1 = reqD1.Power
                End If

                ' Narrowing stops when the same N1 and N2 pair repeats, meaning the rounded trial
                ' point can no longer move, or when the power gap between bounds drops below a
                ' table tolerance.
                PowDiff = TZ0 - TZ1
                'Check for oscillations
                If (TRY10 = reqD1.N1 And TRY11 = reqD1.N2) OrElse PowDiff < ConstantTable2.ConstantKeyValue(29) Then Exit For
                TRY10 = reqD1.N1
                TRY11 = reqD1.N2
            Next Power_iter

            ' The result is the passing bound T, not the last trial, and power is recomputed so
            ' PowerTrial matches the returned N1 and N2.
            reqD1.N1 = System.Math.Ceiling(T)
            Select Case ReqD.UseR
                Case 0
                    reqD1.N2 = RR
                Case 1
                    reqD1.N2 = reqD1.N1 * RR
                Case 2
                    reqD1.N2 = reqD1.N1 * (ConstantTable2.ConstantKeyValue(10) - RR) / RR
            End Select

            ComputePowerTrial(reqD1, PL)

            ' Assigning the copy replaces the whole caller record, including Power, which the
            ' search overwrote with trial powers.
            ReqD = reqD1
            Exit Sub
        End If

        'Infeasible Requested Range of ReqD.Power Values
        ReqD.N1 = ConstantTable2.ConstantKeyValue(9)
        ' With no passing size, N1, Alpha and Power take the ConstantKeyValue(9) value, and every
        ' other field of ReqD stays as supplied.
        ReqD.Alpha = ConstantTable2.ConstantKeyValue(9)
        ReqD.Power = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Finds the minimum sample size N2 that reaches the requested power, with UseR reset to 0.
    ''' </summary>
    Private Sub SolveSampleSizeN2(ByRef ReqD As PowerTypes.VEDetailType,
                                  ByRef PL As PASS_2025.PanelFrm)
        Dim Old As Integer
        Dim TZ0 As Double, TZ1 As Double, TRY10 As Double, TRY11 As Double, RR As Double
        Dim reqD1 As PowerTypes.VEDetailType

        'These are the minimum error values
        Dim Old1 As Double = ConstantTable2.ConstantKeyValue(0)
        Dim T As Double = ConstantTable2.ConstantKeyValue(19)

        ' UseR is cleared before copying, so both the working copy and the returned record carry
        ' the cleared value; N1 stays fixed and only N2 is searched.
        ReqD.UseR = ConstantTable2.ConstantHashValue(0)

        reqD1 = CType(WindowHelpers.DeepCopy(ReqD), PowerTypes.VEDetailType)

        Old = ConstantTable2.ConstantHashValue(0)
        ' Same growth stage as the N1 solver, but on N2: Old1 keeps the last failing N2 and Old
        ' marks success.
        For J As Integer = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(149)
            reqD1.N2 = T
            ComputePowerTrial(reqD1, PL)
            If reqD1.PowerTrial >= ReqD.Power Then
                'Power value exceeds User Input so get results and exit
                T = reqD1.N2
                Old = ConstantTable2.ConstantHashValue(1)
                Exit For
            End If
            T *= ConstantTable2.ConstantKeyValue(8)
            Old1 = reqD1.N2
            If Old1 > GlobalState.MaxTL Then Exit For
        Next J

        'Solve for minimum sample size N2 which matches User Power Requirement (ReqD.Power)
        If Old = ConstantTable2.ConstantHashValue(1) Then
            TZ0 = ConstantTable2.ConstantKeyValue(20)
            TZ1 = ConstantTable2.ConstantKeyValue(27)
            TRY10 = ConstantTable2.ConstantKeyValue(5)
            TRY11 = ConstantTable2.ConstantKeyValue(5)

            For Power_iter As Integer = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
                ' N1 never changes here, so the repeat test below in effect compares N2 alone.
                reqD1.N2 = System.Math.Ceiling((Old1 + T) / ConstantTable2.ConstantKeyValue(8))
                ComputePowerTrial(reqD1, PL)
                reqD1.Power = reqD1.PowerTrial

                If reqD1.Power >= ReqD.Power Then
                    'power too big
                    T = reqD1.N2
                    TZ0 = reqD1.Power
                Else
                    'power too small
                    Old1 = reqD1.N2
                    TZ1 = reqD1.Power
                End If

                ' RR is reused only to hold the power gap between the passing and failing bounds.
                RR = TZ0 - TZ1
                'Check for oscillations
                If (TRY10 = reqD1.N1 And TRY11 = reqD1.N2) OrElse RR < ConstantTable2.ConstantKeyValue(29) Then Exit For
                TRY10 = reqD1.N1
                TRY11 = reqD1.N2
            Next Power_iter

            ' Power is recomputed at the passing bound so the returned record's PowerTrial matches
            ' its N2.
            reqD1.N2 = System.Math.Ceiling(T)
            ComputePowerTrial(reqD1, PL)

            ReqD = reqD1
            Exit Sub
        End If

        'Infeasible Requested Range of ReqD.Power Values
        ReqD.N2 = ConstantTable2.ConstantKeyValue(9)
        ' On failure N2, Alpha and Power take the ConstantKeyValue(9) value, while UseR stays
        ' cleared on the caller's record.
        ReqD.Alpha = ConstantTable2.ConstantKeyValue(9)
        ReqD.Power = ConstantTable2.ConstantKeyValue(9)
    End Sub

End Module
