' Derives the inputs and power of a two-group comparison of exponential hazard rates with an
' optional margin. ExpoCalculationsGroupSequential fills an ExpoHazRateDiffType from one column of
' the a2 table and from LogRank settings, including the margin terms and Gamma.
' ExpoZAlphaGroupSequential turns Alpha into a z value through the normal quantile.
' ExpoPowerGroupSequential then uses expected per-group events from ExpoTotEventGroupSequential to
' produce PowerTrial and BetaTrial. The power step reads Gamma, MarginDelta and ZAlpha from the
' record, so the other two routines must have run on the same record first.
Imports System.Math

Friend Module HazardCalculations
    ''' <summary>
    ''' Every input comes from a different row of column TotalRows in a2, so TotalRows picks the
    ''' input set. h1 must be read before the Haz2Type step because h2, HR and Diff are built from
    ''' it.
    ''' </summary>
    Private Sub ExpoCalculationsGroupSequential(ByRef Totn1t1 As Integer, _
                                             ByRef Totn1t2 As Integer, _
                                             ByRef TotalRows As Integer, _
                                             ByRef ExpoHazRateDiff As PowerTypes.ExpoHazRateDiffType, _
                                             ByRef a2 As Double(,), _
                                             ByRef LogRank As PowerTypes.PASSLogRankType)

        Dim Integer1 As Integer
        Dim AltHypoDirection As Integer

        ' Both counters are ByRef outputs reset to table entry 0 for the caller; nothing else here
        ' reads them.
        Totn1t1 = ConstantTable2.ConstantHashValue(0)
        Totn1t2 = ConstantTable2.ConstantHashValue(0)

        ExpoHazRateDiff.EntryParm = LogRank.EntryParm

        ExpoHazRateDiff.Beta = a2(ConstantTable2.ConstantHashValue(1), TotalRows)
        ExpoHazRateDiff.Alpha = a2(ConstantTable2.ConstantHashValue(2), TotalRows)
        ExpoHazRateDiff.N = a2(ConstantTable2.ConstantHashValue(12), TotalRows)
        ExpoHazRateDiff.PropGroup1 = a2(ConstantTable2.ConstantHashValue(7), TotalRows)
        ExpoHazRateDiff.Lh1 = a2(ConstantTable2.ConstantHashValue(15), TotalRows)
        ExpoHazRateDiff.Lh2 = a2(ConstantTable2.ConstantHashValue(8), TotalRows)
        ExpoHazRateDiff.h1 = a2(ConstantTable2.ConstantHashValue(6), TotalRows)

        ' Only direction 0 and table entry 1 are handled; any other direction leaves h2, HR and
        ' Diff as the record already held them. The two branches derive these values the same way,
        ' and direction matters only in the margin step further down.
        AltHypoDirection = LogRank.AltHypoDirection

        If AltHypoDirection = 0 Then
            Integer1 = LogRank.Haz2Type
            ' Haz2Type 0 reads h2 directly, so h1 = 0.2 and h2 = 0.3 give HR 1.5 and Diff 0.1.
            ' Table entry 2 instead reads the difference and builds h2 = h1 + Diff.
            If Integer1 = 0 Then
                ExpoHazRateDiff.h2 = a2(ConstantTable2.ConstantHashValue(24), TotalRows)
                ExpoHazRateDiff.HR = ExpoHazRateDiff.h2 / ExpoHazRateDiff.h1
                ExpoHazRateDiff.Diff = ExpoHazRateDiff.h2 - ExpoHazRateDiff.h1
            ElseIf Integer1 = ConstantTable2.ConstantHashValue(2) Then
                ExpoHazRateDiff.Diff = a2(ConstantTable2.ConstantHashValue(24), TotalRows)
                ExpoHazRateDiff.h2 = ExpoHazRateDiff.h1 + ExpoHazRateDiff.Diff
                ' A difference that would push h2 to or below table entry 5 is replaced. h2
                ' becomes h1 plus table entry 0 and Diff is recomputed, so HR is never formed from
                ' the rejected h2.
                If ExpoHazRateDiff.h2 <= ConstantTable2.ConstantKeyValue(5) Then
                    ExpoHazRateDiff.h2 = ExpoHazRateDiff.h1 + ConstantTable2.ConstantKeyValue(0)
                    ExpoHazRateDiff.Diff = ExpoHazRateDiff.h2 - ExpoHazRateDiff.h1
                End If
                ExpoHazRateDiff.HR = ExpoHazRateDiff.h2 / ExpoHazRateDiff.h1
            End If
        ElseIf AltHypoDirection = ConstantTable2.ConstantHashValue(1) Then
            Integer1 = LogRank.Haz2Type
            If Integer1 = 0 Then
                ExpoHazRateDiff.h2 = a2(ConstantTable2.ConstantHashValue(24), TotalRows)
                ExpoHazRateDiff.HR = ExpoHazRateDiff.h2 / ExpoHazRateDiff.h1
                ExpoHazRateDiff.Diff = ExpoHazRateDiff.h2 - ExpoHazRateDiff.h1
            ElseIf Integer1 = ConstantTable2.ConstantHashValue(2) Then
                ExpoHazRateDiff.Diff = a2(ConstantTable2.ConstantHashValue(24), TotalRows)
                ExpoHazRateDiff.h2 = ExpoHazRateDiff.h1 + ExpoHazRateDiff.Diff
                If ExpoHazRateDiff.h2 <= ConstantTable2.ConstantKeyValue(5) Then
                    ExpoHazRateDiff.h2 = ExpoHazRateDiff.h1 + ConstantTable2.ConstantKeyValue(0)
                    ExpoHazRateDiff.Diff = ExpoHazRateDiff.h2 - ExpoHazRateDiff.h1
                End If
                ExpoHazRateDiff.HR = ExpoHazRateDiff.h2 / ExpoHazRateDiff.h1
            End If
        End If

        ExpoHazRateDiff.Accrual = a2(ConstantTable2.ConstantHashValue(25), TotalRows)
        ExpoHazRateDiff.FollowUp = a2(ConstantTable2.ConstantHashValue(4), TotalRows)

        ' The margin row is read as a rate when Haz2Type is 0 and as a difference for table entry
        ' 2. The other margin terms are derived from it with a sign set by direction. For example,
        ' h1 = 0.2 and MarginH2 = 0.25 give MarginDelta -0.05 under direction 0 and 0.05 under
        ' entry 1, with MarginHR 1.25 in both.
        Select Case LogRank.Haz2Type
            Case 0
                Select Case LogRank.AltHypoDirection
                    Case 0
                        ExpoHazRateDiff.MarginH2 = a2(ConstantTable2.ConstantHashValue(3), TotalRows)
                        ExpoHazRateDiff.MarginDelta = ExpoHazRateDiff.h1 - ExpoHazRateDiff.MarginH2
                        ExpoHazRateDiff.MarginHR = ExpoHazRateDiff.MarginH2 / ExpoHazRateDiff.h1
                    Case ConstantTable2.ConstantHashValue(1)
                        ExpoHazRateDiff.MarginH2 = a2(ConstantTable2.ConstantHashValue(3), TotalRows)
                        ExpoHazRateDiff.MarginDelta = ExpoHazRateDiff.MarginH2 - ExpoHazRateDiff.h1
                        ExpoHazRateDiff.MarginHR = ExpoHazRateDiff.MarginH2 / ExpoHazRateDiff.h1
                End Select
            Case ConstantTable2.ConstantHashValue(2)
                Select Case LogRank.AltHypoDirection
                    Case 0
                        ExpoHazRateDiff.MarginDelta = a2(ConstantTable2.ConstantHashValue(3), TotalRows)
                        ExpoHazRateDiff.MarginH2 = ExpoHazRateDiff.h1 - ExpoHazRateDiff.MarginDelta
                        ExpoHazRateDiff.MarginHR = ExpoHazRateDiff.MarginH2 / ExpoHazRateDiff.h1
                    Case ConstantTable2.ConstantHashValue(1)
                        ExpoHazRateDiff.MarginDelta = a2(ConstantTable2.ConstantHashValue(3), TotalRows)
                        ExpoHazRateDiff.MarginH2 = ExpoHazRateDiff.h1 + ExpoHazRateDiff.MarginDelta
                        ExpoHazRateDiff.MarginHR = ExpoHazRateDiff.MarginH2 / ExpoHazRateDiff.h1
                End Select
        End Select

        ' This runs after every a2 read so the quantity being solved for overrides its table
        ' input. Beta or N get fixed starting values. For table entry 24, h2 is rebuilt as h1
        ' times table entry 87, and HR and Diff are recomputed to match.
        Select Case LogRank.SolveFor
            Case ConstantTable2.ConstantHashValue(1) : ExpoHazRateDiff.Beta = ConstantTable2.ConstantKeyValue(11)
            Case ConstantTable2.ConstantHashValue(12) : ExpoHazRateDiff.N = ConstantTable2.ConstantKeyValue(10)
            Case ConstantTable2.ConstantHashValue(24)
                ExpoHazRateDiff.h2 = ExpoHazRateDiff.h1 * ConstantTable2.ConstantKeyValue(87)
                ExpoHazRateDiff.HR = ExpoHazRateDiff.h2 / ExpoHazRateDiff.h1
                ExpoHazRateDiff.Diff = ExpoHazRateDiff.h2 - ExpoHazRateDiff.h1
        End Select

        ' Power is taken after the override so it reflects a replaced Beta, and Gamma needs the
        ' Accrual read above.
        ExpoHazRateDiff.Power = ConstantTable2.ConstantKeyValue(0) - ExpoHazRateDiff.Beta
        ExpoHazRateDiff.Gamma = SurvivalSolver.SolveRootValue(ExpoHazRateDiff.Accrual, ExpoHazRateDiff.EntryParm)

    End Sub

    ''' <summary>
    ''' Returns h/(h+Lh) times a correction for entry spread over Accrual and observation up to
    ''' Time. The power step passes Accrual + FollowUp as Time.
    ''' </summary>
    Private Function ExpoTotEventGroupSequential(ByVal h As Double, ByVal Lh As Double, ByVal Gamma As Double, _
                                     ByVal Accrual As Double, ByVal Time As Double) As Double

        'This code is the same as ExpectedEventCount.

        Dim Numerator As Double
        Dim Denominator As Double

        Dim EventTot As Double
        Dim Total As Double

        Dim Temp4 As Double
        Temp4 = h + Lh

        ' When Gamma equals table entry 5, a closed form without the Gamma term is used. When h +
        ' Lh is at or above table entry 10, Total is set to table entry 5 instead of evaluating
        ' the exponentials.
        If Gamma = ConstantTable2.ConstantKeyValue(5) Then
            If Temp4 < ConstantTable2.ConstantKeyValue(10) Then
                Total = System.Math.Exp(-Temp4 * Time) * (ConstantTable2.ConstantKeyValue(0) - System.Math.Exp(Temp4 * Accrual))
            Else
                Total = ConstantTable2.ConstantKeyValue(5)
            End If
            Dim Temp5 As Double = Temp4 * Accrual
            EventTot = h / Temp4 * (ConstantTable2.ConstantKeyValue(0) + Total / Temp5)
        Else
            ' Otherwise the correction is a ratio in which Temp6 = h + Lh - Gamma appears in both
            ' the numerator and the denominator: once inside an exponent and once as a factor.
            Dim Temp6 As Double = Temp4 - Gamma
            Numerator = Gamma * System.Math.Exp(-Temp4 * Time) * (ConstantTable2.ConstantKeyValue(0) - System.Math.Exp(Temp6 * Accrual))
            Denominator = Temp6 * (ConstantTable2.ConstantKeyValue(0) - System.Math.Exp(-Gamma * Accrual))
            EventTot = h / Temp4 * (ConstantTable2.ConstantKeyValue(0) + Numerator / Denominator)
        End If

        ExpoTotEventGroupSequential = EventTot

    End Function

    ''' <summary>
    ''' Splits N by PropGroup1 and computes expected events per group. It then turns the per-group
    ''' variance terms into a standard error and a normal-approximation power.
    ''' </summary>
    Private Sub ExpoPowerGroupSequential(ByRef ExpoHazRateDiff As PowerTypes.ExpoHazRateDiffType, _
                                         ByRef LogRank As PowerTypes.PASSLogRankType)

        Dim StdErr As Double
        Dim AltHypo As Integer
        Dim ZValue As Double

        ' Fix truncates, so the remainder goes to group 2: N = 101 and PropGroup1 = 0.5 give N1 =
        ' 50 and N2 = 51.
        ExpoHazRateDiff.N1 = Fix(ExpoHazRateDiff.N * ExpoHazRateDiff.PropGroup1)
        ExpoHazRateDiff.N2 = ExpoHazRateDiff.N - ExpoHazRateDiff.N1

        ExpoHazRateDiff.Ed1 = ExpoTotEventGroupSequential(ExpoHazRateDiff.h1, ExpoHazRateDiff.Lh1, ExpoHazRateDiff.Gamma, _
                                                          ExpoHazRateDiff.Accrual, ExpoHazRateDiff.Accrual + ExpoHazRateDiff.FollowUp)
        ExpoHazRateDiff.Ed2 = ExpoTotEventGroupSequential(ExpoHazRateDiff.h2, ExpoHazRateDiff.Lh2, ExpoHazRateDiff.Gamma, _
                                                          ExpoHazRateDiff.Accrual, ExpoHazRateDiff.Accrual + ExpoHazRateDiff.FollowUp)

        ' Each variance term is the squared rate over its expected events, so h1 = 0.2 and Ed1 =
        ' 0.5 give S1 = 0.08.
        ExpoHazRateDiff.S1 = ExpoHazRateDiff.h1 * ExpoHazRateDiff.h1 / ExpoHazRateDiff.Ed1
        ExpoHazRateDiff.S2 = ExpoHazRateDiff.h2 * ExpoHazRateDiff.h2 / ExpoHazRateDiff.Ed2

        StdErr = Sqrt(Abs(ExpoHazRateDiff.S1 / ExpoHazRateDiff.N1 + ExpoHazRateDiff.S2 / ExpoHazRateDiff.N2))

        ' Only a standard error above table entry 5 is turned into a z value; otherwise BetaTrial
        ' and PowerTrial are set to fixed table entries.
        If StdErr > ConstantTable2.ConstantKeyValue(5) Then
            AltHypo = LogRank.AltHypo
            ' AltHypo entry 1 subtracts MarginDelta and takes the CDF directly. Entry 2 adds
            ' MarginDelta and takes the complement. Any other value uses absolute values of the
            ' shifted difference and of ZAlpha.
            If AltHypo = ConstantTable2.ConstantHashValue(1) Then
                ZValue = (ExpoHazRateDiff.h1 - ExpoHazRateDiff.h2 - ExpoHazRateDiff.MarginDelta) / StdErr - ExpoHazRateDiff.ZAlpha
                ExpoHazRateDiff.PowerTrial = ApproximationMath.StandardNormalCdf(ZValue)
            ElseIf AltHypo = ConstantTable2.ConstantHashValue(2) Then
                ZValue = (ExpoHazRateDiff.h1 - ExpoHazRateDiff.h2 + ExpoHazRateDiff.MarginDelta) / StdErr - ExpoHazRateDiff.ZAlpha
                ExpoHazRateDiff.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(ZValue)
            Else
                ZValue = Abs(ExpoHazRateDiff.h2 - ExpoHazRateDiff.h1 - ExpoHazRateDiff.MarginDelta) / StdErr - Abs(ExpoHazRateDiff.ZAlpha)
                ExpoHazRateDiff.PowerTrial = ApproximationMath.StandardNormalCdf(ZValue)
            End If
            ExpoHazRateDiff.BetaTrial = ConstantTable2.ConstantKeyValue(0) - ExpoHazRateDiff.PowerTrial
        Else
            ExpoHazRateDiff.BetaTrial = ConstantTable2.ConstantKeyValue(0)
            ExpoHazRateDiff.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        End If

    End Sub

    ''' <summary>
    ''' Maps Alpha to a probability using the same three AltHypo cases as the power step and passes
    ''' it to StandardNormalQuantile. AltHypo values other than entries 1 and 2 divide Alpha by
    ''' table entry 8.
    ''' </summary>
    Private Sub ExpoZAlphaGroupSequential(ByRef Alpha As Double, ByRef ZAlpha As Double, _
                                          ByRef LogRank As PowerTypes.PASSLogRankType)

        Dim Prob As Double
        Dim AltHypo As Integer = LogRank.AltHypo

        If AltHypo = ConstantTable2.ConstantHashValue(1) Then
            Prob = ConstantTable2.ConstantKeyValue(0) - Alpha
        ElseIf AltHypo = ConstantTable2.ConstantHashValue(2) Then
            Prob = Alpha
        Else
            Prob = ConstantTable2.ConstantKeyValue(0) - Alpha / ConstantTable2.ConstantKeyValue(8)
        End If

        ZAlpha = ApproximationMath.StandardNormalQuantile(Prob)

    End Sub
End Module
