' Computes statistical power, and searches for the sample size or effect size that reaches a
' target power. In the first module, CalculateOddsRatioPower derives the second group's category
' proportions from the first group's proportions and a log odds ratio, then turns the group sizes
' into a power value through a standard normal quantile and CDF. FindN1, FindN2 and FindLogOR each
' run that routine repeatedly on a deep copy: a growth phase enlarges one trial value until the
' caller's target power is met, bisection then narrows it, and the result is written back into the
' caller's structure. SetupCategoryParams loads one column of a parameter grid into the structure,
' including the target power that those searches read. The second module finds the power of a
' contrast of group means by a weighted sum of two-tailed noncentral t probabilities over a grid
' built by SimpsonWeights, and builds column captions from delimited names.
Option Strict Off
Option Explicit On

Imports System.Math

Module OrderPowerCalculator

    ' ****************************************************************
    '   Support Routines
    Private Sub FindN1(ByVal Ratio As Double, ByRef B As PassStructures.OrderCategoryStructure)
        ' FindN1 searches for the smallest first-group size N1 whose power reaches B.Power, while
        ' N2 follows N1 through Ratio as UseR dictates. On failure, N1, Alpha, Power and Beta in B
        ' all receive the same marker value, ConstantKeyValue(9).
        Dim MinN As Double
        Dim P1 As Double
        Dim Trial As PassStructures.OrderCategoryStructure
        Dim MatchFound As Integer
        Dim i As Integer
        Dim MinPower As Double
        Dim MaxPower As Double
        Dim MinNParam As Double
        Dim MaxNParam As Double

        ' MinN is overwritten by each failing N1, so after the growth phase MinN is a size known
        ' to fail and P1 a size known to pass, and together they bracket the answer for bisection.
        MinN = ConstantTable2.ConstantKeyValue(26)
        P1 = ConstantTable2.ConstantKeyValue(19)

        ' The copy matters because CalculateOddsRatioPower overwrites Power, Beta, Qc, Qe and P2
        ' on whatever structure it is given; working on Trial keeps B.Power intact as the target
        ' until the final assignment.
        Trial = CType(WindowHelpers.DeepCopy(B), PassStructures.OrderCategoryStructure)
        With Trial
            '       Iterate to find minimum 1st cat N that works
            MatchFound = ConstantTable2.ConstantHashValue(0)
            ' Growth phase: N1 is multiplied by a fixed factor each round until power reaches the
            ' target. The phase gives up when the last failing N1 exceeds GlobalState.SampleSizeCeiling or the
            ' round limit runs out, leaving MatchFound unset.
            For i = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)
                .N1 = P1
                Select Case .UseR
                    Case 0
                        ' UseR 0 treats Ratio itself as a fixed N2. For UseR 1, N1 = 40 and Ratio
                        ' = 0.5 give N2 = 20.
                        .N2 = Ratio
                    Case 1
                        .N2 = .N1 * Ratio
                    Case 2
                        .N2 = .N1 * (ConstantTable2.ConstantKeyValue(10) - Ratio) / Ratio
                End Select
                ' N2 is truncated here, but rounded up with Ceiling during bisection and at the
                ' final assignment.
                .N2 = NumericHelpers.TruncateToDecimals(.N2, ConstantTable2.ConstantHashValue(0))
                CalculateOddsRatioPower(Trial)
                ' The test compares the trial's computed power against B.Power, the untouched
                ' target, never against an earlier trial.
                If .Power >= B.Power Then
                    P1 = .N1
                    MatchFound = ConstantTable2.ConstantHashValue(1)
                    Exit For
                Else
                    P1 *= ConstantTable2.ConstantKeyValue(20)
                    '               Store this N1 value in case we can't find a match
                    MinN = .N1
                    If MinN > GlobalState.SampleSizeCeiling Then Exit For
                End If
            Next i

            '       Use bi-sectioning if a match is found
            If MatchFound = ConstantTable2.ConstantHashValue(1) Then
                ' MinPower follows the power at the current passing bound and MaxPower the power
                ' at the current failing bound, so the names run opposite to the sizes. Both start
                ' from table values because no bisection trial has been run yet.
                MinPower = ConstantTable2.ConstantKeyValue(20)
                MaxPower = ConstantTable2.ConstantKeyValue(27)
                ' MinNParam and MaxNParam remember the previous round's N1 and N2 pair; they are
                ' seeded from table values before any pair has been tried.
                MinNParam = ConstantTable2.ConstantKeyValue(27)
                MaxNParam = ConstantTable2.ConstantKeyValue(28)

                For i = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
                    ' The midpoint of the failing bound MinN and the passing bound P1 is rounded
                    ' up to a whole size. Once the bounds are close, Ceiling can return the same
                    ' N1 as in the previous round, and the repeat check below then stops the loop.
                    .N1 = (MinN + P1) / ConstantTable2.ConstantKeyValue(8)
                    .N1 = Ceiling(.N1)
                    Select Case .UseR
                        Case 0
                            .N2 = Ratio
                        Case 1
                            .N2 = .N1 * Ratio
                        Case 2
                            .N2 = .N1 * (ConstantTable2.ConstantKeyValue(10) - Ratio) / Ratio
                    End Select
                    .N2 = Ceiling(.N2)

                    '               Break if this combination has already been tried
                    If .N1 = MinNParam And .N2 = MaxNParam Then Exit For

                    CalculateOddsRatioPower(Trial)
                    ' A pass moves the upper bound P1 down, and a failure moves MinN up. P1
                    ' therefore always stays a size that met the target.
                    If .Power >= B.Power Then
                        P1 = .N1
                        MinPower = .Power
                    Else
                        MinN = .N1
                        MaxPower = .Power
                    End If

                    '               See if we have gotten close enough
                    If (MinPower - MaxPower) < ConstantTable2.ConstantKeyValue(29) Then
                        Exit For
                    Else
                        MinNParam = .N1
                        MaxNParam = .N2
                    End If
                Next i

                ' The answer is P1, the smallest size known to pass, not the last midpoint, which
                ' may have failed. N2 is rebuilt from it with Ceiling, so both sizes are whole
                ' numbers.
                B.N1 = P1
                Select Case B.UseR
                    Case 0
                        B.N2 = Ratio
                    Case 1
                        B.N2 = B.N1 * Ratio
                    Case 2
                        B.N2 = B.N1 * (ConstantTable2.ConstantKeyValue(10) - Ratio) / Ratio
                End Select
                B.N2 = Ceiling(B.N2)
                ' From this call on, B.Power holds the achieved power, which can exceed the
                ' target, and no longer holds the requested value.
                CalculateOddsRatioPower(B)
            Else
                ' This is the no-solution outcome. The Beta test below recognises it because Power
                ' now holds the marker value.
                B.N1 = ConstantTable2.ConstantKeyValue(9)
                B.Alpha = ConstantTable2.ConstantKeyValue(9)
                B.Power = ConstantTable2.ConstantKeyValue(9)
                B.Beta = ConstantTable2.ConstantKeyValue(9)
            End If
            ' CalculateOddsRatioPower already sets Beta, but this branch keeps Beta equal to the
            ' marker whenever Power is the marker, so both fields report the failure.
            If B.Power <> ConstantTable2.ConstantKeyValue(9) Then
                B.Beta = ConstantTable2.ConstantKeyValue(0) - B.Power
            Else
                B.Beta = ConstantTable2.ConstantKeyValue(9)
            End If
        End With
    End Sub
    Private Sub FindN2(ByRef A As PassStructures.OrderCategoryStructure)
        ' FindN2 uses the same growth-then-bisection search as FindN1, but varies only N2 while N1
        ' stays as given. UseR is set on the caller's structure before the copy, so that change
        ' persists after the call.
        Dim MinN As Double
        Dim TrialN2 As Double
        Dim Trial As PassStructures.OrderCategoryStructure
        Dim MatchFound As Integer
        Dim i As Integer
        Dim MinPower As Double
        Dim MaxPower As Double
        Dim MinNParam As Double
        Dim MaxNParam As Double

        MinN = ConstantTable2.ConstantKeyValue(26)
        TrialN2 = ConstantTable2.ConstantKeyValue(19)
        A.UseR = ConstantTable2.ConstantHashValue(0)

        Trial = CType(WindowHelpers.DeepCopy(A), PassStructures.OrderCategoryStructure)
        With Trial
            '       Iterate to find minimum 2nd cat N that works
            MatchFound = ConstantTable2.ConstantHashValue(0)
            For i = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)
                ' The growth phase tries unrounded N2 values; rounding to whole sizes happens only
                ' in the bisection rounds.
                .N2 = TrialN2
                CalculateOddsRatioPower(Trial)
                If .Power >= A.Power Then
                    TrialN2 = .N2
                    MatchFound = ConstantTable2.ConstantHashValue(1)
                    Exit For
                Else
                    TrialN2 *= ConstantTable2.ConstantKeyValue(20)
                    '               Store this N2 value in case we can't find a match
                    MinN = .N2
                    If MinN > GlobalState.SampleSizeCeiling Then Exit For
                End If
            Next i

            '       Use bi-sectioning if a match is found
            If MatchFound = ConstantTable2.ConstantHashValue(1) Then
                MinPower = ConstantTable2.ConstantKeyValue(20)
                MaxPower = ConstantTable2.ConstantKeyValue(27)
                MinNParam = ConstantTable2.ConstantKeyValue(27)
                MaxNParam = ConstantTable2.ConstantKeyValue(28)

                For i = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
                    .N2 = (MinN + TrialN2) / ConstantTable2.ConstantKeyValue(8)
                    .N2 = Ceiling(.N2)

                    '               Break if this combination has already been tried
                    If .N1 = MinNParam And .N2 = MaxNParam Then Exit For

                    CalculateOddsRatioPower(Trial)
                    If .Power >= A.Power Then
                        TrialN2 = .N2
                        MinPower = .Power
                    Else
                        MinN = .N2
                        MaxPower = .Power
                    End If

                    '               See if we have gotten close enough
                    If (MinPower - MaxPower) < ConstantTable2.ConstantKeyValue(29) Then
                        Exit For
                    Else
                        MinNParam = .N1
                        MaxNParam = .N2
                    End If
                Next i

                ' TrialN2 is either the growth-phase value that first passed or a rounded
                ' bisection midpoint that passed. Recomputing on A replaces the target power with
                ' the achieved power.
                A.N2 = TrialN2
                CalculateOddsRatioPower(A)
            Else
                A.N2 = ConstantTable2.ConstantKeyValue(9)
                A.Alpha = ConstantTable2.ConstantKeyValue(9)
                A.Power = ConstantTable2.ConstantKeyValue(9)
                A.Beta = ConstantTable2.ConstantKeyValue(9)
            End If
            If A.Power <> ConstantTable2.ConstantKeyValue(9) Then
                A.Beta = ConstantTable2.ConstantKeyValue(0) - A.Power
            Else
                A.Beta = ConstantTable2.ConstantKeyValue(9)
            End If
        End With
    End Sub
    Private Sub CalculateOddsRatioPower(ByRef A As PassStructures.OrderCategoryStructure)

        ' CalculateOddsRatioPower reads P1(1..NumCats), LogOR, N1, N2, Alpha and AltHypo, and
        ' writes Qc, Qe, P2, Score1, Score2, ScoreDiff, Beta and Power. Qc and Qe are resized here
        ' but P2 is not, so P2 must already have at least NumCats + 1 elements.
        Dim AbsLogOR As Double
        Dim N As Double
        Dim PMean As Double
        Dim NDewT As Double
        Dim ZBeta As Double
        Dim ZScore As Double
        Dim Alfa As Double
        Dim i As Integer
        Dim NumCats As Integer
        Dim Q As Double

        ' Despite its name, AbsLogOR holds exp(-LogOR), the factor that shifts every cumulative
        ' level in the Qe formula below. A LogOR of zero gives a factor of exactly 1.
        AbsLogOR = Exp(-A.LogOR)

        '       Cumulative proportions for each category level
        ReDim A.Qc(A.NumCats)
        With A
            ' Both endpoints are fixed table values, and the loop fills only the interior levels 1
            ' to NumCats - 1. P1(NumCats) is therefore never read when building Qc.
            .Qc(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
            .Qc(.NumCats) = ConstantTable2.ConstantKeyValue(0)
            NumCats = .NumCats - ConstantTable2.ConstantHashValue(1)
            For i = ConstantTable2.ConstantHashValue(1) To NumCats
                .Qc(i) = .Qc(i - ConstantTable2.ConstantHashValue(1)) + .P1(i)
            Next i
        End With

        '       Odds for each category level
        ReDim A.Qe(A.NumCats)
        With A
            .Qe(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
            .Qe(.NumCats) = ConstantTable2.ConstantKeyValue(0)
            NumCats = .NumCats - ConstantTable2.ConstantHashValue(1)
            For i = ConstantTable2.ConstantHashValue(1) To NumCats
                ' A larger LogOR makes the factor smaller, which shrinks the denominator and
                ' raises each interior Qe(i) relative to Qc(i). The endpoints copy the same fixed
                ' values that Qc uses.
                .Qe(i) = .Qc(i) / (.Qc(i) + (ConstantTable2.ConstantKeyValue(0) - .Qc(i)) * AbsLogOR)
            Next i

            '       Individual level proportions
            NumCats = .NumCats
            For i = ConstantTable2.ConstantHashValue(1) To NumCats
                ' Each P2(i) is the step between consecutive Qe levels, so the P2 values always
                ' sum to the difference of the two fixed endpoints, whatever LogOR is.
                .P2(i) = .Qe(i) - .Qe(i - ConstantTable2.ConstantHashValue(1))
            Next i
            Q = ConstantTable2.ConstantKeyValue(5)
            .Score1 = ConstantTable2.ConstantKeyValue(5)
            .Score2 = ConstantTable2.ConstantKeyValue(5)
            NumCats = .NumCats
            For i = ConstantTable2.ConstantHashValue(1) To NumCats
                ' PMean averages the two groups' proportions at a level, and Q sums their cubes.
                ' Score1 and Score2 weight each category index by its proportion; ScoreDiff is
                ' stored on the structure but does not feed the power.
                PMean = (.P1(i) + .P2(i)) / ConstantTable2.ConstantKeyValue(8)
                Q += PMean * PMean * PMean
                .Score1 += i * .P1(i)
                .Score2 += i * .P2(i)
            Next i
            .ScoreDiff = .Score2 - .Score1
        End With

        '       Compute the power
        Q = ConstantTable2.ConstantKeyValue(0) - Q
        N = A.N1 + A.N2
        ' NDewT combines N1*N2*N, divided by (N plus a constant) squared and by a table constant,
        ' scaled by Q. For fixed proportions it grows as the sizes grow, and the size searches
        ' rely on that growth.
        NDewT = A.N1 * A.N2 / ConstantTable2.ConstantKeyValue(51) / (N + ConstantTable2.ConstantKeyValue(0)) / (N + ConstantTable2.ConstantKeyValue(0)) * N * Q
        Alfa = A.Alpha
        ' Only when AltHypo matches this table code is alpha divided by a table constant before
        ' the quantile is taken.
        If A.AltHypo = ConstantTable2.ConstantHashValue(12) Then
            Alfa /= ConstantTable2.ConstantKeyValue(8)
        End If
        ZBeta = ConstantTable2.ConstantKeyValue(0) - Alfa
        ' Abs(LogOR) makes power the same for either sign of the effect. Abs(NDewT) keeps Sqrt
        ' defined. A larger effect or larger sizes lower ZScore, which lowers Beta and raises
        ' Power.
        ZScore = ApproximationMath.StandardNormalQuantileCappedTolerance(ZBeta) - Abs(A.LogOR) * Sqrt(Abs(NDewT))
        A.Beta = ApproximationMath.StandardNormalCdf(ZScore)

        A.Power = ConstantTable2.ConstantKeyValue(0) - A.Beta
    End Sub
    Private Sub FindLogOR(ByRef A As PassStructures.OrderCategoryStructure)
        ' FindLogOR searches for the smallest LogOR that reaches the target A.Power at fixed N1
        ' and N2. The growth phase is limited only by its round count, with no ceiling check.
        ' Bisection works on continuous values, so no rounding and no repeat check are needed.
        Dim MinL As Double
        Dim L As Double
        Dim Trial As PassStructures.OrderCategoryStructure
        Dim MatchFound As Integer
        Dim i As Integer
        Dim MinPower As Double
        Dim MaxPower As Double

        MinL = ConstantTable2.ConstantKeyValue(26)
        L = ConstantTable2.ConstantKeyValue(8)

        Trial = CType(WindowHelpers.DeepCopy(A), PassStructures.OrderCategoryStructure)
        With Trial
            '       Iterate to find minimum log odds ratio that works
            MatchFound = ConstantTable2.ConstantHashValue(0)
            For i = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(15)
                .LogOR = L
                CalculateOddsRatioPower(Trial)
                If .Power >= A.Power Then
                    L = .LogOR
                    MatchFound = ConstantTable2.ConstantHashValue(1)
                    Exit For
                Else
                    L *= ConstantTable2.ConstantKeyValue(8)
                    '           Store this LogOR value in case we can't find a match
                    MinL = .LogOR
                End If
            Next i

            '       Use bi-sectioning if a match is found
            If MatchFound = ConstantTable2.ConstantHashValue(1) Then
                MinPower = ConstantTable2.ConstantKeyValue(20)
                MaxPower = ConstantTable2.ConstantKeyValue(27)

                For i = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
                    ' The midpoint is taken between MinL, the last failing value, and L, the
                    ' smallest passing value, without rounding.
                    .LogOR = (MinL + L) / ConstantTable2.ConstantKeyValue(8)
                    CalculateOddsRatioPower(Trial)
                    If .Power >= A.Power Then
                        L = .LogOR
                        MinPower = .Power
                    Else
                        MinL = .LogOR
                        MaxPower = .Power
                    End If

                    '               See if we have gotten close enough
                    If (MinPower - MaxPower) < ConstantTable2.ConstantKeyValue(29) Then
                        Exit For
                    End If
                Next i
                ' This rerun at L makes Trial's P2 and Power describe the chosen LogOR rather than
                ' the last midpoint, which may have failed.
                .LogOR = L
                .ORR = Exp(.LogOR)
                CalculateOddsRatioPower(Trial)
                A.Power = .Power
                A.LogOR = .LogOR
                A.ORR = Exp(.LogOR)
            Else
                A.Alpha = ConstantTable2.ConstantKeyValue(9)
                A.Power = ConstantTable2.ConstantKeyValue(9)
                A.Beta = ConstantTable2.ConstantKeyValue(9)
                A.LogOR = ConstantTable2.ConstantKeyValue(9)
            End If
            ' P2 is copied back in both branches. After a failed search it holds the proportions
            ' from the last growth round.
            For i = ConstantTable2.ConstantHashValue(1) To A.NumCats
                A.P2(i) = .P2(i)
            Next i
            If A.Power <> ConstantTable2.ConstantKeyValue(9) Then
                A.Beta = ConstantTable2.ConstantKeyValue(0) - A.Power
            Else
                A.Beta = ConstantTable2.ConstantKeyValue(9)
            End If
        End With
    End Sub
    Private Sub SetupCategoryParams(ByRef CatNum As Integer, _
                           ByRef OrderGroupCategory As PassStructures.OrderCategoryStructure, _
                           ByRef Parms As Double(,))

        ' SetupCategoryParams reads column CatNum of Parms: fixed rows give the size inputs, the
        ' effect, Alpha and Beta. N1 is raised to at least ConstantKeyValue(0). Power is set to
        ' ConstantKeyValue(0) - Beta, which becomes the target read by the Find routines.
        With OrderGroupCategory
            Select Case .UseR
                Case 0
                    .N1 = Parms(ConstantTable2.ConstantHashValue(1), CatNum)
                    If .N1 < ConstantTable2.ConstantKeyValue(0) Then
                        .N1 = ConstantTable2.ConstantKeyValue(0)
                    End If
                    .N2 = Parms(ConstantTable2.ConstantHashValue(2), CatNum)
                Case 1
                    .N1 = Parms(ConstantTable2.ConstantHashValue(1), CatNum)
                    If .N1 < ConstantTable2.ConstantKeyValue(0) Then
                        .N1 = ConstantTable2.ConstantKeyValue(0)
                    End If
                    .N2 = .N1 * Parms(ConstantTable2.ConstantHashValue(2), CatNum)
                Case 2
                    ' Under UseR 2, row one and row two are combined into N1 with a table divisor,
                    ' and N2 is the absolute remainder of row one after N1 is taken out.
                    .N1 = Parms(ConstantTable2.ConstantHashValue(1), CatNum) * Parms(ConstantTable2.ConstantHashValue(2), CatNum) / ConstantTable2.ConstantKeyValue(10)
                    If .N1 < ConstantTable2.ConstantKeyValue(0) Then
                        .N1 = ConstantTable2.ConstantKeyValue(0)
                    End If
                    .N2 = Abs(Parms(ConstantTable2.ConstantHashValue(1), CatNum) - .N1)
            End Select

            Select Case .ORInputType
                Case 0
                    .ORR = Parms(ConstantTable2.ConstantHashValue(12), CatNum)
                    ' A ratio that is not above the threshold is replaced by a fixed fallback
                    ' value before Log is taken.
                    If .ORR > ConstantTable2.ConstantKeyValue(5) Then
                        .LogOR = Log(.ORR)
                    Else
                        .LogOR = Log(ConstantTable2.ConstantKeyValue(32))
                    End If
                Case ConstantTable2.ConstantHashValue(1)
                    .LogOR = Parms(ConstantTable2.ConstantHashValue(12), CatNum)
                    ' A LogOR at or above the cap gives ORR = Exp of the cap, while LogOR itself
                    ' keeps the uncapped input.
                    If .LogOR < ConstantTable2.ConstantKeyValue(185) Then
                        .ORR = Exp(.LogOR)
                    Else
                        .ORR = Exp(ConstantTable2.ConstantKeyValue(185))
                    End If
            End Select
            .Alpha = Parms(ConstantTable2.ConstantHashValue(7), CatNum)
            .Beta = Parms(ConstantTable2.ConstantHashValue(15), CatNum)
            .Power = ConstantTable2.ConstantKeyValue(0) - .Beta
        End With
    End Sub
    Private Enum CalcStage As Integer
        Unset = 0
        FirstStep = 1
        SecondStep = 2
        ThirdStep = 3
        FourthStep = 4
        FifthStep = 5
        SixthStep = 6
        SeventhStep = 7
    End Enum
    Private Enum SwitchMode As Integer
        Disabled = 0
        Enabled = 1
    End Enum
    Private Enum ErrorKind As Integer
        Minor = 1
        Moderate = 2
        Major = 3
        Critical = 5
        Fatal = 6
        Warning = 7
        Notice = 8
        Debug = 9
        Trace = 10
        Timeout = 11
        Retry = 12
        Abort = 13
        Skipped = 14
        Unknown = 15
    End Enum
End Module

Module DetailPowerCalculator

    Private Function ComposeFullColumnName(ByVal ColumnNum As Integer, ByVal FullName As String) As String

        Dim ColName As String = FullName
        Dim ColNameArr() As String = Nothing
        Dim UnitsArr() As String = Nothing

        ' FullName comes back unchanged unless it contains the marker string and both
        ' DelimitedTextParser.parse calls return the expected count. Column 0 then joins both name
        ' parts with the units part, and other columns get only the first name part.
        If InStr(FullName, StringTable.GetString(1075962)) > ConstantTable2.ConstantHashValue(0) Then

            ReDim ColNameArr(0)

            If DelimitedTextParser.parse(FullName, StringTable.GetString(1075962), ColNameArr) = ConstantTable2.ConstantHashValue(2) Then

                ReDim UnitsArr(0)

                ' The second split uses a different delimiter and runs on the whole FullName, not
                ' on one of the name parts.
                If DelimitedTextParser.parse(FullName, StringTable.GetString(1074845), UnitsArr) = ConstantTable2.ConstantHashValue(2) Then

                    Select Case ColumnNum

                        Case 0

                            ColName = ColNameArr(ConstantTable2.ConstantHashValue(1)) & StringTable.GetString(1079577) & ColNameArr(ConstantTable2.ConstantHashValue(2)) & UnitsArr(ConstantTable2.ConstantHashValue(1))

                        Case Else

                            ColName = ColNameArr(ConstantTable2.ConstantHashValue(1))

                    End Select

                End If

            End If

        End If

        Return ColName

    End Function
    Private Sub SinglePropValueCalcStdO1F(ByRef ProfileData As SampleSizeCalc.OneWayDetailType)

        ' SinglePropValueCalcStdO1F computes ActualPower for a linear contrast of group means. It
        ' resolves the error SD, forms the contrast and its variance factor, then adds up
        ' two-tailed noncentral t probabilities over a weighted grid. The grid follows a t density
        ' when NumCovars equals ConstantKeyValue(0) and a beta density otherwise.
        Dim Alpha As Double
        Dim K As Integer
        Dim NumCovars As Double
        Dim SdSquared As Double
        Dim ErrorVariance As Double
        Dim G As Integer
        Dim Coef As Double()
        Dim Nj As Double()
        Dim Mu As Double()
        Dim NumIntNormal As Integer
        Dim NumIntNormalP1 As Integer
        Dim Ncp0 As Double
        Dim NumGroups As Double
        Dim SumContrast As Double
        Dim SigmaM As Double
        Dim DF As Double
        Dim Prob As Double
        Dim TCrit As Double
        Dim SigmaM_Theta_1 As Double
        Dim B As Double
        Dim YY1 As Double
        Dim YY2 As Double()

        Dim Theta0 As Double
        Dim ZDelta As Double
        Dim DeltaZc As Double
        Dim DeltaCDivN As Double
        Dim C As Double()
        Dim Wt As Double()
        Dim M As Integer
        Dim J As Integer
        Dim NcPDenom As Double
        Dim NcpArg As Double
        Dim PowerLower As Double
        Dim PowerUpper As Double

        Dim HalfDF As Double
        Dim HalfCovars As Double
        Dim StartC As Double
        Dim DeltaC As Double
        Dim V As Double()
        Dim WtV As Double()
        Dim SigmaScale As Double

        Alpha = ProfileData.Alpha
        K = ProfileData.G
        NumCovars = ProfileData.NumCovars
        ' When the threshold scan of the group sizes returns 0, power is set straight to a table
        ' value and nothing else is computed.
        If ThresholdScan.FindBelowThreshold(ProfileData.G, ProfileData.Ni) = 0 Then
            ProfileData.ActualPower = ConstantTable2.ConstantKeyValue(5)
        Else
            Select Case ProfileData.SDType
                Case 0
                    'Compute the SD adjusted for R-squared: sd*sqrt(1-R^2)
                    SdSquared = (ProfileData.SD * ProfileData.SD) * (ConstantTable2.ConstantKeyValue(0) - ProfileData.R2)
                    ProfileData.SigmaE = Sqrt(Abs(SdSquared))
                    ProfileData.Se = ProfileData.SigmaE
                Case ConstantTable2.ConstantHashValue(1)
                    ProfileData.SigmaE = ProfileData.Se
            End Select

            ErrorVariance = ProfileData.Se * ProfileData.Se
            ReDim Coef(K)
            ReDim Nj(K)
            ReDim Mu(K)
            For G = ConstantTable2.ConstantHashValue(1) To K
                Coef(G) = ProfileData.Con.Coef(G)
                Nj(G) = ProfileData.Ni(G)
                Mu(G) = ProfileData.Mu(G)
            Next G
            NumIntNormal = ProfileData.NumIntNormal
            NumIntNormalP1 = NumIntNormal + ConstantTable2.ConstantHashValue(1)

            Ncp0 = ConstantTable2.ConstantKeyValue(5)
            NumGroups = ConstantTable2.ConstantKeyValue(5)
            ProfileData.SigmaM = ConstantTable2.ConstantKeyValue(5)
            SumContrast = ConstantTable2.ConstantKeyValue(5)
            SigmaM = ConstantTable2.ConstantKeyValue(5)
            For G = ConstantTable2.ConstantHashValue(1) To K
                Ncp0 += Coef(G) * Mu(G)
                NumGroups += Nj(G)
                SumContrast += Coef(G) * Mu(G)
                ' Groups that fail this size test add nothing to SigmaM, which keeps their Nj(G)
                ' out of the divisor.
                If ProfileData.Ni(G) > ConstantTable2.ConstantKeyValue(5) Then
                    SigmaM += Coef(G) * Coef(G) / Nj(G)
                End If
            Next G
            SumContrast = Abs(SumContrast)
            SigmaM = Sqrt(Abs(SigmaM))
            ' The standardized contrast is divided by the square root of Ni(0), the element before
            ' the group range 1 to K.
            ProfileData.SigmaM = SumContrast / SigmaM / Sqrt(ProfileData.Ni(ConstantTable2.ConstantHashValue(0)))

            DF = NumGroups - K - NumCovars
            Prob = ConstantTable2.ConstantKeyValue(0) - Alpha / ConstantTable2.ConstantKeyValue(8)
            TCrit = ApproximationMath.StudentTQuantile(Prob, DF)
            SigmaM_Theta_1 = ConstantTable2.ConstantKeyValue(5)
            For G = ConstantTable2.ConstantHashValue(1) To K
                If Nj(G) > ConstantTable2.ConstantKeyValue(5) Then
                    SigmaM_Theta_1 += (Coef(G) ^ ConstantTable2.ConstantKeyValue(8)) / Nj(G)
                End If
            Next G
            ' Delta and ContrastValue are updated only when Se passes the threshold; otherwise
            ' they keep their earlier values.
            If ProfileData.Se > ConstantTable2.ConstantKeyValue(5) Then
                ProfileData.Delta = Abs(Ncp0) / ProfileData.Se
                ProfileData.ContrastValue = Ncp0
            End If

            B = ConstantTable2.ConstantKeyValue(58)
            YY1 = ConstantTable2.ConstantKeyValue(5)
            ReDim YY2(0)
            ' SimpsonWeights resizes YY2 itself. Indices 1 to NumIntNormal + 1 line up with the
            ' grid points below.
            SimpsonWeights(NumIntNormal, YY2)
            If NumCovars = ConstantTable2.ConstantKeyValue(0) Then
                Theta0 = DF + ConstantTable2.ConstantKeyValue(0)
                ' The grid runs from ZDelta to -ZDelta in NumIntNormal equal steps. For example,
                ' ZDelta = -3 and NumIntNormal = 6 give a step of 1 and seven points from -3 to 3.
                ZDelta = ApproximationMath.StudentTQuantile(B, Theta0)
                DeltaZc = (-ZDelta - ZDelta) / NumIntNormal
                DeltaCDivN = DeltaZc / ConstantTable2.ConstantKeyValue(51)
                ReDim C(NumIntNormalP1)
                ReDim Wt(NumIntNormalP1)

                For M = ConstantTable2.ConstantHashValue(1) To NumIntNormalP1
                    C(M) = ZDelta + DeltaZc * (M - ConstantTable2.ConstantHashValue(1))
                    ' Each weight combines the pattern weight, the scaled step and the t density
                    ' at that point, so the sum of weight times power approximates the
                    ' density-weighted average power.
                    Wt(M) = YY2(M) * DeltaCDivN * ApproximationMath.StudentTDensity(C(M), Theta0)
                Next M

                For J = ConstantTable2.ConstantHashValue(1) To NumIntNormalP1
                    ' The denominator grows with C(J) squared, so outer grid points get smaller
                    ' noncentrality. Power at each point adds the lower tail below -TCrit to the
                    ' upper tail above TCrit.
                    NcPDenom = Sqrt(ErrorVariance * SigmaM_Theta_1 * (ConstantTable2.ConstantKeyValue(0) + C(J) ^ ConstantTable2.ConstantKeyValue(8) / Theta0))
                    Prob = -TCrit
                    NcpArg = Ncp0 / NcPDenom
                    PowerLower = ApproximationMath.NoncentralTCdf(Prob, DF, NcpArg)
                    NcpArg = Ncp0 / NcPDenom
                    PowerUpper = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.NoncentralTCdf(TCrit, DF, NcpArg)
                    YY1 += Wt(J) * (PowerLower + PowerUpper)
                Next J
            Else
                HalfDF = (DF + ConstantTable2.ConstantKeyValue(0)) / ConstantTable2.ConstantKeyValue(8)
                HalfCovars = NumCovars / ConstantTable2.ConstantKeyValue(8)
                StartC = B
                ' Because StartC equals B, the V grid runs from B up to ConstantKeyValue(0) - B,
                ' which trims the same amount from each end of the beta density's range.
                DeltaC = (ConstantTable2.ConstantKeyValue(0) - B - StartC) / NumIntNormal
                DeltaCDivN = DeltaC / ConstantTable2.ConstantKeyValue(51)
                ReDim V(NumIntNormalP1)
                ReDim WtV(NumIntNormalP1)

                For M = ConstantTable2.ConstantHashValue(1) To NumIntNormalP1
                    V(M) = StartC + DeltaC * (M - ConstantTable2.ConstantHashValue(1))
                    WtV(M) = YY2(M) * DeltaCDivN * ApproximationMath.BetaDensity(V(M), HalfDF, HalfCovars)
                Next M

                SigmaScale = Sqrt(ErrorVariance * SigmaM_Theta_1)
                For J = ConstantTable2.ConstantHashValue(1) To NumIntNormalP1
                    ' Here the noncentrality scales with the square root of each grid value V(J)
                    ' instead of changing the denominator.
                    NcpArg = Sqrt(V(J)) * Ncp0 / SigmaScale
                    Prob = -TCrit
                    PowerLower = ApproximationMath.NoncentralTCdf(Prob, DF, NcpArg)
                    PowerUpper = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.NoncentralTCdf(TCrit, DF, NcpArg)
                    YY1 += WtV(J) * (PowerLower + PowerUpper)
                Next J
            End If

            ' ActualPower is the raw weighted sum and is not clamped to any range.
            ProfileData.ActualPower = YY1
        End If

    End Sub
    Private Sub SimpsonWeights(ByRef N As Integer, ByRef W As Double())
        ' SimpsonWeights fills W from index 1 with an end weight, then NumPairs alternating pairs,
        ' then one middle weight and a closing end weight, for 2*NumPairs + 3 entries in all. The
        ' caller expects N + 1 entries, one per grid point.
        Dim NumPairs As Integer
        Dim Last As Integer
        Dim Pos As Integer
        Dim i As Integer

        ' CInt rounds halves to even, so a quotient ending in .5 can round either way. A negative
        ' NumPairs skips the loop entirely.
        NumPairs = CInt(N / ConstantTable2.ConstantKeyValue(8) - ConstantTable2.ConstantKeyValue(0))
        Last = N + ConstantTable2.ConstantHashValue(1)
        ReDim W(Last)
        Pos = ConstantTable2.ConstantHashValue(1)
        W(Pos) = ConstantTable2.ConstantKeyValue(0)
        For i = ConstantTable2.ConstantHashValue(1) To NumPairs
            Pos += ConstantTable2.ConstantHashValue(1)
            W(Pos) = ConstantTable2.ConstantKeyValue(50)
            Pos += ConstantTable2.ConstantHashValue(1)
            W(Pos) = ConstantTable2.ConstantKeyValue(8)
        Next i
        Pos += ConstantTable2.ConstantHashValue(1)
        W(Pos) = ConstantTable2.ConstantKeyValue(50)
        ' When the middle writes have already reached Last, the array grows by one element so the
        ' closing end weight fits.
        If Pos >= Last Then
            ReDim Preserve W(Last + ConstantTable2.ConstantHashValue(1))
        End If
        Pos += ConstantTable2.ConstantHashValue(1)
        W(Pos) = ConstantTable2.ConstantKeyValue(0)
    End Sub
    Private Enum ResultSign As Integer
        Positive = 0
        Negative = 1
    End Enum
    Private Enum SampleScale As Integer
        Empty = 0
        Mid = 1
        Low = 2
        Cell = 3
    End Enum
    Private Enum SampleTier As Integer
        Exact = 0
        Lower = 1
        Center = 2
    End Enum
End Module
