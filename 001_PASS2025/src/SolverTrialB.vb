''' <summary>
''' Computes a trial power for comparing two risk ratios, using the same two-step flow over a shared
''' PowerTypes.CoxRegType record. LoadRiskRatioParameters reads column Col of QA, writes the totals
''' derived by SurvivalPowerCalc.SumOfAbsProducts back into it, and sets each group probability to a
''' ratio times the baseline P2. ComputeRiskRatioPower then runs on that record. It divides the
''' group counts by a clustering divisor, builds a variance for the log risk ratio from the event
''' and non-event counts, and turns the standardized effect into PowerTrial and BetaTrial.
''' </summary>
Module SolverTrialB
    Private Enum ParameterSlot
        Slot0
        Slot1
        Slot2
        Slot3
        Slot4
        M1
        Slot6
        M2
        Slot8
        D0
        D1
        Slot11
        Slot12
        Slot13
        Slot14
        Slot15
        N1
        Slot17
        N
        K
        M
        Slot21
        S1
        S2
        Slot24
        Slot25
        CS
        Slot27
        Slot28
        Slot29
        Slot30
        Slot31
        Slot32
    End Enum

    ''' <summary>
    ''' Loads column Col of QA into CoxReg and writes the derived totals back into that column, so
    ''' QA is both input and output. Stage and Row are returned as 0.
    ''' </summary>
    Private Sub LoadRiskRatioParameters(ByRef Stage As Integer, ByRef Row As Integer, ByRef Col As Integer, ByRef CoxReg As PowerTypes.CoxRegType, ByRef QA As Double(,), ByRef LogRank As PowerTypes.PASSLogRankType)
        Stage = 0

        Row = 0
        CoxReg.AltHypo = LogRank.AltHypo
        CoxReg.Power = QA(1, Col)
        ' Beta is 1 − Power unless Power equals key value 9, in which case Beta takes that value
        ' too.
        If CoxReg.Power = ConstantTable2.ConstantKeyValue(9) Then
            CoxReg.Beta = ConstantTable2.ConstantKeyValue(9)
        Else
            CoxReg.Beta = 1 - CoxReg.Power
        End If
        CoxReg.Alpha = QA(2, Col)

        CoxReg.Ks = QA(ConstantTable2.ConstantHashValue(12), Col)
        CoxReg.K1 = QA(ConstantTable2.ConstantHashValue(7), Col)
        CoxReg.M1 = QA(ConstantTable2.ConstantHashValue(15), Col)
        CoxReg.K2 = QA(6, Col)
        CoxReg.M2 = QA(ConstantTable2.ConstantHashValue(6), Col)
        ' The KK2, MM2, N1, N2 and N held after this call go into row 13 and hash rows 18, 26, 68
        ' and 64. K is not written back.
        Call SurvivalPowerCalc.SumOfAbsProducts(CoxReg.K1, CoxReg.K2, CoxReg.KK2, CoxReg.K, CoxReg.M1, CoxReg.M2, CoxReg.MM2, CoxReg.N1, CoxReg.N2, CoxReg.N)
        QA(13, Col) = CoxReg.KK2
        QA(ConstantTable2.ConstantHashValue(18), Col) = CoxReg.MM2
        QA(ConstantTable2.ConstantHashValue(26), Col) = CoxReg.N1
        QA(ConstantTable2.ConstantHashValue(68), Col) = CoxReg.N2
        QA(ConstantTable2.ConstantHashValue(64), Col) = CoxReg.N
        CoxReg.COV = QA(ConstantTable2.ConstantHashValue(24), Col)
        CoxReg.Deviation0 = QA(ConstantTable2.ConstantHashValue(25), Col)
        CoxReg.Deviation1 = QA(ConstantTable2.ConstantHashValue(4), Col)
        ' RR0 and RR1 read the same hash rows 25 and 4 as Deviation0 and Deviation1, so each pair
        ' holds equal values.
        CoxReg.RR0 = QA(ConstantTable2.ConstantHashValue(25), Col)
        CoxReg.RR1 = QA(ConstantTable2.ConstantHashValue(4), Col)
        CoxReg.P2 = QA(12, Col)
        CoxReg.Rho = QA(ConstantTable2.ConstantHashValue(3), Col)
        ' P10 and P11 start at key value 9. Each is set only when P2 and its ratio are positive,
        ' as ratio times P2; for example, P2 0.2 and RR1 1.5 give P11 0.3. A product of 1 or more
        ' leaves NonEvents1 non-positive, so ComputeRiskRatioPower keeps VW at its default.
        CoxReg.P11 = ConstantTable2.ConstantKeyValue(9)
        CoxReg.P10 = ConstantTable2.ConstantKeyValue(9)

        If (CoxReg.P2 > 0) And (CoxReg.RR0 > 0) Then
            CoxReg.P10 = CoxReg.RR0 * CoxReg.P2
        End If
        If (CoxReg.P2 > 0) And (CoxReg.RR1 > 0) Then
            CoxReg.P11 = CoxReg.RR1 * CoxReg.P2
        End If
        ' P1 holds a copy of P11 for the caller.
        CoxReg.P1 = CoxReg.P11

        ' SolveFor 1 replaces Power and Beta with key value 11. A SolveFor equal to hash value 7
        ' replaces K1 with key value 80.
        Select Case LogRank.SolveFor
            Case 1
                CoxReg.Power = ConstantTable2.ConstantKeyValue(11)
                CoxReg.Beta = ConstantTable2.ConstantKeyValue(11)
            Case ConstantTable2.ConstantHashValue(7)
                CoxReg.K1 = ConstantTable2.ConstantKeyValue(80)
        End Select

        Select Case LogRank.SolveFor
            Case 1
                CoxReg.Power = ConstantTable2.ConstantKeyValue(11)
                CoxReg.Beta = ConstantTable2.ConstantKeyValue(11)
            Case ConstantTable2.ConstantHashValue(7)
                CoxReg.K1 = ConstantTable2.ConstantKeyValue(80)
        End Select

    End Sub

    ''' <summary>
    ''' Expects a record prepared by LoadRiskRatioParameters. TestType 1 is upper one-sided, 2 is
    ''' lower one-sided, and anything else is two-sided.
    ''' </summary>
    Private Sub ComputeRiskRatioPower(ByRef CoxReg As PowerTypes.CoxRegType, ByRef TestType As Integer)

        Dim Events1, Events2, NonEvents1, NonEvents2 As Double
        Dim LogRatio0, LogRatio1, StdErr, Effect As Double
        CoxReg.K = CoxReg.K1 + CoxReg.KK2

        ' Each divisor is 1 + ((COV² + 1)·cluster size − 1)·Rho; for example, COV 0.5, M1 20 and
        ' Rho 0.05 give 2.2. Group 2 uses MM2.
        CoxReg.DE1 = 1 + ((CoxReg.COV * CoxReg.COV + 1) * CoxReg.M1 - 1) * CoxReg.Rho
        CoxReg.DE2 = 1 + ((CoxReg.COV * CoxReg.COV + 1) * CoxReg.MM2 - 1) * CoxReg.Rho
        ' NO1 and NO2 must be saved before N1 and N2 are divided in place. Calling this twice on
        ' one record would divide the counts twice.
        CoxReg.NO1 = CoxReg.N1
        CoxReg.NO2 = CoxReg.N2
        CoxReg.NOTot = CoxReg.NO1 + CoxReg.NO2
        CoxReg.N1 = CoxReg.N1 / CoxReg.DE1
        CoxReg.N2 = CoxReg.N2 / CoxReg.DE2
        CoxReg.N = CoxReg.N1 + CoxReg.N2
        ' These products with Ks are stored for the caller only.
        CoxReg.SN1 = CoxReg.N1 * CoxReg.Ks
        CoxReg.SN2 = CoxReg.N2 * CoxReg.Ks
        CoxReg.SN = CoxReg.SN1 + CoxReg.SN2
        CoxReg.SNO1 = CoxReg.NO1 * CoxReg.Ks
        CoxReg.SNO2 = CoxReg.NO2 * CoxReg.Ks
        CoxReg.SNO = CoxReg.SNO1 + CoxReg.SNO2
        CoxReg.C1 = CoxReg.Ks * CoxReg.K1
        CoxReg.C2 = CoxReg.Ks * CoxReg.KK2
        CoxReg.SC = CoxReg.C1 + CoxReg.C2
        Events1 = ConstantTable2.ConstantKeyValue(9)
        Events2 = ConstantTable2.ConstantKeyValue(9)
        NonEvents1 = ConstantTable2.ConstantKeyValue(9)
        NonEvents2 = ConstantTable2.ConstantKeyValue(9)

        ' Group 1 uses P11 and group 2 uses P2. A count whose group size is not positive stays at
        ' key value 9.
        If CoxReg.N1 > 0 Then Events1 = CoxReg.N1 * CoxReg.P11
        If CoxReg.N2 > 0 Then Events2 = CoxReg.N2 * CoxReg.P2
        If CoxReg.N1 > 0 Then NonEvents1 = CoxReg.N1 * (1 - CoxReg.P11)
        If CoxReg.N2 > 0 Then NonEvents2 = CoxReg.N2 * (1 - CoxReg.P2)

        CoxReg.VW = ConstantTable2.ConstantKeyValue(9)
        ' VW is formed only when all four counts are positive. For example, with events 30 and 20
        ' and non-events 70 and 80, VW = 1/30 + 1/70 − 1/50 − 1/150 ≈ 0.0210.
        If (Events1 > 0) And (Events2 > 0) And (NonEvents1 > 0) And (NonEvents2 > 0) Then
            CoxReg.VW = 1 / Events1 + 1 / NonEvents1 - 1 / (Events1 + Events2) - 1 / (NonEvents1 + NonEvents2)
        End If

        LogRatio0 = ConstantTable2.ConstantKeyValue(9)
        LogRatio1 = ConstantTable2.ConstantKeyValue(9)
        If CoxReg.RR0 > 0 Then LogRatio0 = Math.Log(CoxReg.RR0)
        If CoxReg.RR1 > 0 Then LogRatio1 = Math.Log(CoxReg.RR1)
        ' VW is divided by Ks before the square root.
        If CoxReg.Ks > 0 Then StdErr = Math.Sqrt(Math.Abs(CoxReg.VW / CoxReg.Ks)) Else StdErr = ConstantTable2.ConstantKeyValue(9)

        ' Unlike the odds-ratio version, this guard requires both risk ratios to be positive.
        If (StdErr > 0) And (CoxReg.RR1 > 0) And (CoxReg.RR0 > 0) Then
            Effect = (LogRatio1 - LogRatio0) / StdErr
        Else
            Effect = ConstantTable2.ConstantKeyValue(9)
        End If

        ' An Effect equal to key value 9 reports power 0 and beta 1. Otherwise, for example,
        ' one-sided Alpha 0.05 and Effect 2.5 give power ≈ 0.80; the two-sided branch halves
        ' Alpha.
        If Effect <> ConstantTable2.ConstantKeyValue(9) Then
            Select Case TestType
                Case 1
                    CoxReg.ZAlpha = ApproximationMath.StandardNormalQuantile(1 - CoxReg.Alpha)
                    CoxReg.PowerTrial = 1 - ApproximationMath.StandardNormalCdf(CoxReg.ZAlpha - Effect)
                Case 2
                    CoxReg.ZAlpha = ApproximationMath.StandardNormalQuantile(1 - CoxReg.Alpha)
                    CoxReg.PowerTrial = ApproximationMath.StandardNormalCdf(-CoxReg.ZAlpha - Effect)
                Case Else
                    CoxReg.ZAlpha = ApproximationMath.StandardNormalQuantile(1 - CoxReg.Alpha / 2)
                    CoxReg.PowerTrial = 1 - ApproximationMath.StandardNormalCdf(CoxReg.ZAlpha - Effect) + ApproximationMath.StandardNormalCdf(-CoxReg.ZAlpha - Effect)
            End Select

            ' Clamping holds PowerTrial in [0, 1], so BetaTrial stays in range too.
            If CoxReg.PowerTrial < 0 Then CoxReg.PowerTrial = 0
            If CoxReg.PowerTrial > 1 Then CoxReg.PowerTrial = 1
            CoxReg.BetaTrial = 1 - CoxReg.PowerTrial
            Return
        End If

        CoxReg.BetaTrial = 1
        CoxReg.PowerTrial = 0
    End Sub
End Module
