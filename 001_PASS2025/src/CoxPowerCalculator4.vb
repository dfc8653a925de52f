' Fills a Cox-regression record from one column of a parameter grid and computes a trial power for
' it from a normal approximation. CoxN2 copies the column's values into CoxReg, working out hazard
' ratios or VE values from whichever pair the row holds. FindNs then splits N into two groups and
' expected event counts, and turns the log hazard ratios into PowerTrial and BetaTrial. FindVE is
' a separate helper that maps a value through the standard normal quantile. FindNs reads HR0, HR1,
' Pev1, Pev2, P1, N, HiHaz and ZAlpha, so those fields must be set before it runs.
Imports System.Math

Module CoxPowerCalculator4

    Private Enum CoxTestMode As Integer
        None = 0
        Test = 0
        Mode1 = 1
        Mode2 = 2
        Mode3 = 3
        Mode4 = 4
        Mode5 = 5
        Mode6 = 6
        Mode7 = 7
        Mode8 = 8
        Mode9 = 9
        Mode10 = 10
    End Enum

    Private Enum CoxParamColumn As Integer
        Column1 = 1
        N1 = 2
        Column3 = 3
        Column4 = 4
        Column5 = 5
        Column6 = 6
        Column7 = 7
        Column8 = 8
        H1 = 9
        H0 = 10
        Column11 = 11
        Column12 = 12
        Column13 = 13
        Column14 = 14
    End Enum

    ''' <summary>
    ''' Reads column loopj of PCString into CoxReg and also resets the caller's i and TestLoop
    ''' counters to 0. Beta and Alpha come from rows 1 and 2. The other row indices are looked up
    ''' through ConstantHashValue, so the grid layout has to match those lookups.
    ''' </summary>
    Private Sub CoxN2(ByRef i As Integer,
                      ByRef TestLoop As Integer,
                      ByRef loopj As Integer,
                      ByRef CoxReg As PowerTypes.CoxRegType,
                      ByRef PCString As Double(,),
                      ByRef LogRank As PowerTypes.PASSLogRankType)

        Dim VEType As Integer
        i = 0
        TestLoop = 0
        'copy rows from array PCString to CoxReg record
        CoxReg.VEType = LogRank.VEType
        CoxReg.HiHaz = LogRank.HiHaz
        CoxReg.Beta = PCString(1, loopj)
        CoxReg.Alpha = PCString(2, loopj)
        CoxReg.N = PCString(ConstantTable2.ConstantHashValue(12), loopj)
        CoxReg.P1 = PCString(ConstantTable2.ConstantHashValue(7), loopj)
        CoxReg.Pev1 = PCString(ConstantTable2.ConstantHashValue(15), loopj)
        CoxReg.Pev2 = PCString(ConstantTable2.ConstantHashValue(8), loopj)
        VEType = CoxReg.VEType

        ' VEType 0 means the row holds VE values and the hazard ratios are derived from them.
        ' VEType 1 is the reverse. Any other VEType leaves VE0, VE1, HR0 and HR1 as they already
        ' were in CoxReg.
        Select Case VEType
            Case 0
                CoxReg.VE1 = PCString(ConstantTable2.ConstantHashValue(6), loopj)
                CoxReg.VE0 = PCString(ConstantTable2.ConstantHashValue(24), loopj)
                CoxReg.HR1 = ConstantTable2.ConstantKeyValue(0) - CoxReg.VE1
                CoxReg.HR0 = ConstantTable2.ConstantKeyValue(0) - CoxReg.VE0
            Case 1
                CoxReg.HR1 = PCString(ConstantTable2.ConstantHashValue(6), loopj)
                CoxReg.HR0 = PCString(ConstantTable2.ConstantHashValue(24), loopj)
                CoxReg.VE1 = ConstantTable2.ConstantKeyValue(0) - CoxReg.HR1
                CoxReg.VE0 = ConstantTable2.ConstantKeyValue(0) - CoxReg.HR0
        End Select

        ' The quantity chosen by SolveFor is overwritten with a table constant, so the grid value
        ' for Beta (SolveFor 1) or for N (SolveFor equal to the hashed key 12) is discarded.
        Select Case LogRank.SolveFor
            Case 1
                CoxReg.Beta = ConstantTable2.ConstantKeyValue(11)
            Case ConstantTable2.ConstantHashValue(12)
                CoxReg.N = ConstantTable2.ConstantKeyValue(10)
        End Select

        ' Power is derived last so that it reflects any Beta override made just above.
        CoxReg.Power = ConstantTable2.ConstantKeyValue(0) - CoxReg.Beta

    End Sub

    ''' <summary>
    ''' Splits N into N1 and N2, works out expected events per group, and sets PowerTrial and
    ''' BetaTrial from a z statistic built from the two log hazard terms.
    ''' </summary>
    Private Sub FindNs(ByRef CoxReg As PowerTypes.CoxRegType)
        Dim VRatio As Double
        Dim VRatioComplement As Double
        Dim VReciprocal As Double
        Dim lnVRatio As Double
        Dim lnAdjVRatio As Double
        Dim HiHaz As Integer
        Dim SqrtTerm As Double
        Dim ZBetaTrial As Double

        'find N1 given N and P1
        CoxReg.N1 = Fix(CoxReg.N * CoxReg.P1)

        'find N2
        CoxReg.N2 = CoxReg.N - CoxReg.N1
        ' N1 was truncated by Fix, so VRatio can fall below P1. For example, N = 100 and P1 =
        ' 0.335 give N1 = 33 and VRatio = 0.33.
        VRatio = CoxReg.N1 / CoxReg.N
        VRatioComplement = ConstantTable2.ConstantKeyValue(0) - VRatio
        ' VReciprocal is the average of Pev1 and Pev2, weighted by each group's share of N.
        VReciprocal = VRatio * CoxReg.Pev1 + VRatioComplement * CoxReg.Pev2
        ' For example, Pev1 = 0.3 with N1 = 50 gives Events1 = 15.
        CoxReg.Events1 = CoxReg.Pev1 * CoxReg.N1
        CoxReg.Events2 = CoxReg.Pev2 * CoxReg.N2
        CoxReg.Events = CoxReg.Events1 + CoxReg.Events2

        lnVRatio = ConstantTable2.ConstantKeyValue(5)
        ' Log is taken only when HR1 is above the key-5 constant. Otherwise lnVRatio is set to a
        ' fixed table value, so Log never receives HR1 in that case.
        If CoxReg.HR1 > ConstantTable2.ConstantKeyValue(5) Then
            lnVRatio = Log(CoxReg.HR1)
        Else
            lnVRatio = ConstantTable2.ConstantKeyValue(0)
        End If

        ' lnAdjVRatio depends on HiHaz and on how HR0 compares with the key-0 and key-5 constants.
        ' It uses either Log(HR0) or the log of a fixed table constant. Any HiHaz other than 0 or
        ' 1 leaves lnAdjVRatio at its default.
        Select Case CoxReg.HiHaz
            Case 0
                If CoxReg.HR0 = ConstantTable2.ConstantKeyValue(0) Or CoxReg.HR0 <= ConstantTable2.ConstantKeyValue(5) Then
                    lnAdjVRatio = Log(ConstantTable2.ConstantKeyValue(83))
                ElseIf CoxReg.HR0 > ConstantTable2.ConstantKeyValue(0) Then
                    lnAdjVRatio = Log(ConstantTable2.ConstantKeyValue(82))
                Else
                    lnAdjVRatio = Log(CoxReg.HR0)
                End If
            Case 1
                If CoxReg.HR0 > ConstantTable2.ConstantKeyValue(0) Then
                    lnAdjVRatio = Log(CoxReg.HR0)
                ElseIf CoxReg.HR0 = ConstantTable2.ConstantKeyValue(0) Or CoxReg.HR0 <= ConstantTable2.ConstantKeyValue(5) Then
                    lnAdjVRatio = Log(ConstantTable2.ConstantKeyValue(82))
                Else
                    lnAdjVRatio = -Log(CoxReg.HR0)
                End If
        End Select

        ' Abs keeps Sqrt from receiving a negative product, which would give NaN. The product
        ' scales with N, so a larger N makes the z statistic larger.
        SqrtTerm = Sqrt(Abs(VRatio * VRatioComplement * VReciprocal * CoxReg.N))
        If SqrtTerm >= ConstantTable2.ConstantKeyValue(5) Then
            HiHaz = CoxReg.HiHaz
            ' HiHaz 1 flips the sign of both the effect term and ZAlpha relative to HiHaz 0. Any
            ' other value uses the size of the effect term, ignoring its sign.
            Select Case HiHaz
                Case 0
                    ZBetaTrial = (lnAdjVRatio - lnVRatio) * SqrtTerm - CoxReg.ZAlpha
                    CoxReg.PowerTrial = ApproximationMath.StandardNormalCdf(ZBetaTrial)
                Case 1
                    ZBetaTrial = -(lnAdjVRatio - lnVRatio) * SqrtTerm + CoxReg.ZAlpha
                    CoxReg.PowerTrial = ApproximationMath.StandardNormalCdf(ZBetaTrial)
                Case Else
                    ZBetaTrial = Abs(lnAdjVRatio - lnVRatio) * SqrtTerm - CoxReg.ZAlpha
                    CoxReg.PowerTrial = ApproximationMath.StandardNormalCdf(ZBetaTrial)
            End Select
            ' PowerTrial is clamped between the key-5 and key-0 constants before BetaTrial is
            ' taken as its complement.
            If CoxReg.PowerTrial < ConstantTable2.ConstantKeyValue(5) Then
                CoxReg.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            End If
            If CoxReg.PowerTrial > ConstantTable2.ConstantKeyValue(0) Then
                CoxReg.PowerTrial = ConstantTable2.ConstantKeyValue(0)
            End If
            CoxReg.BetaTrial = ConstantTable2.ConstantKeyValue(0) - CoxReg.PowerTrial
            Exit Sub
        End If

        ' This branch runs only when SqrtTerm is below the key-5 constant. It sets PowerTrial to
        ' the lower clamp bound and BetaTrial to the key-0 constant.
        CoxReg.BetaTrial = ConstantTable2.ConstantKeyValue(0)
        CoxReg.PowerTrial = ConstantTable2.ConstantKeyValue(5)

    End Sub

    ''' <summary>
    ''' Returns VE as the standard normal quantile of a value derived from Value according to HiHaz.
    ''' Value and HiHaz are passed ByRef but are not changed.
    ''' </summary>
    Private Sub FindVE(ByRef Value As Double, ByRef HiHaz As Integer, ByRef VE As Double)
        Dim HR As Double
        Select Case HiHaz
            Case 0
                HR = ConstantTable2.ConstantKeyValue(0) - Value
            Case 1
                HR = Value
            Case Else
                HR = ConstantTable2.ConstantKeyValue(0) - Value / ConstantTable2.ConstantKeyValue(8)
        End Select

        ' StandardNormalQuantile needs HR to lie inside the range it accepts, which depends on
        ' Value and on the HiHaz branch taken.
        VE = ApproximationMath.StandardNormalQuantile(HR)
    End Sub

End Module
