' Computes trial power, beta and total size for a matched-pair design whose variance depends on
' rho and tau terms. GetInputCRSet copies the settings from a CRMatchPairType and one column of
' InData into a CRMatchPairDetailType, deriving the T and S values. CompCRPower then works only
' from that detail: it builds ZAlpha and a standard error, evaluates the normal CDF, and writes
' PowerTrial, BetaTrial and N back into it. GetInputCRSet therefore has to run first.
Imports System.Math

Module TrialPowerCalculator2
    Private Sub CompCRPower(ByRef MatchPairDetail As PowerTypes.CRMatchPairDetailType)
        Dim RhoTerm, CrossTerm, CovTerm, StdErr As Double
        Dim Valid As Integer
        Dim PowerValue As Double
        Dim InvSum As Double
        Dim AlphaTail As Double
        Dim ZAlphaDivR, LowerZ, UpperZ, ShiftZ As Double
        ' Offsets 0 and 1 use the same quantile of the key-0 constant minus Alpha, and the sign of
        ' the effect is flipped later for offset 1 instead. Offset 2 divides Alpha by the key-8
        ' constant first, and any other offset leaves ZAlpha as it was.
        Select Case MatchPairDetail.AltHypo - ConstantTable2.ConstantHashValue(1)
            Case 0
                AlphaTail = ConstantTable2.ConstantKeyValue(0) - MatchPairDetail.Alpha
                MatchPairDetail.ZAlpha = ApproximationMath.StandardNormalQuantile(AlphaTail)
            Case 1
                AlphaTail = ConstantTable2.ConstantKeyValue(0) - MatchPairDetail.Alpha
                MatchPairDetail.ZAlpha = ApproximationMath.StandardNormalQuantile(AlphaTail)
            Case 2
                AlphaTail = ConstantTable2.ConstantKeyValue(0) - MatchPairDetail.Alpha / ConstantTable2.ConstantKeyValue(8)
                MatchPairDetail.ZAlpha = ApproximationMath.StandardNormalQuantile(AlphaTail)
        End Select
        ' Valid becomes hash-1 only when both S1 and S2 exceed the key-5 constant, since both are
        ' divisors below.
        InvSum = ConstantTable2.ConstantKeyValue(9)
        Valid = ConstantTable2.ConstantHashValue(0)
        StdErr = ConstantTable2.ConstantKeyValue(9)
        CovTerm = ConstantTable2.ConstantKeyValue(9)
        If MatchPairDetail.S1 > ConstantTable2.ConstantKeyValue(5) And MatchPairDetail.S2 > ConstantTable2.ConstantKeyValue(5) Then
            CrossTerm = ConstantTable2.ConstantKeyValue(9)
            RhoTerm = ConstantTable2.ConstantKeyValue(9)
            Valid = ConstantTable2.ConstantHashValue(1)
            InvSum = ConstantTable2.ConstantKeyValue(0) / MatchPairDetail.S1 + ConstantTable2.ConstantKeyValue(0) / MatchPairDetail.S2
            RhoTerm = ConstantTable2.ConstantKeyValue(48) * MatchPairDetail.Rho2 + ConstantTable2.ConstantKeyValue(8) * (MatchPairDetail.M - ConstantTable2.ConstantKeyValue(0)) * (MatchPairDetail.Rho1 - MatchPairDetail.Rho3)
            CrossTerm = MatchPairDetail.Rho1 * (MatchPairDetail.M - ConstantTable2.ConstantKeyValue(0)) * MatchPairDetail.Tau1 * (MatchPairDetail.S1 * MatchPairDetail.T2 + MatchPairDetail.S2 * MatchPairDetail.T1)
            CovTerm = ConstantTable2.ConstantKeyValue(48) * (MatchPairDetail.Rho2 * MatchPairDetail.Tau2 + MatchPairDetail.Rho3 * (MatchPairDetail.M - ConstantTable2.ConstantKeyValue(0)) * MatchPairDetail.Tau3) * Sqrt(MatchPairDetail.S1 * MatchPairDetail.S2 * MatchPairDetail.T1 * MatchPairDetail.T2)
            ' The squared standard error is SD squared over M times the sum of InvSum, RhoTerm and
            ' the cross and covariance terms divided by S1 times S2. It must exceed the key-5
            ' constant before the square root is taken; otherwise Valid drops back to hash-0.
            StdErr = MatchPairDetail.SD * MatchPairDetail.SD / MatchPairDetail.M * (InvSum + RhoTerm + (CrossTerm + CovTerm) / (MatchPairDetail.S1 * MatchPairDetail.S2))
            If StdErr > ConstantTable2.ConstantKeyValue(5) Then
                StdErr = Sqrt(StdErr)
            Else
                Valid = ConstantTable2.ConstantHashValue(0)
            End If
        End If
        If Valid = ConstantTable2.ConstantHashValue(1) Then
            ' Each branch standardizes sqrt(K) times Delta by StdErr, so K 4, Delta 1 and StdErr
            ' 0.5 give a shift of 4 before ZAlpha is applied. Offset 1 negates the shift, and
            ' offset 2 adds both tails around the negated shift. Any other offset leaves
            ' PowerValue at zero.
            Select Case MatchPairDetail.AltHypo - ConstantTable2.ConstantHashValue(1)
                Case 0
                    ZAlphaDivR = Sqrt(MatchPairDetail.K) * MatchPairDetail.Delta / StdErr - MatchPairDetail.ZAlpha
                    PowerValue = ApproximationMath.StandardNormalCdf(ZAlphaDivR)
                Case 1
                    ZAlphaDivR = -Sqrt(MatchPairDetail.K) * MatchPairDetail.Delta / StdErr - MatchPairDetail.ZAlpha
                    PowerValue = ApproximationMath.StandardNormalCdf(ZAlphaDivR)
                Case 2
                    ShiftZ = -Sqrt(MatchPairDetail.K) * MatchPairDetail.Delta / StdErr
                    LowerZ = ShiftZ - MatchPairDetail.ZAlpha
                    UpperZ = ShiftZ + MatchPairDetail.ZAlpha
                    PowerValue = ApproximationMath.StandardNormalCdf(LowerZ) + ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(UpperZ)
            End Select
            MatchPairDetail.PowerTrial = PowerValue
            MatchPairDetail.BetaTrial = ConstantTable2.ConstantKeyValue(0) - MatchPairDetail.PowerTrial
        Else
            ' An invalid column gives both trial results the key-9 constant.
            MatchPairDetail.PowerTrial = ConstantTable2.ConstantKeyValue(9)
            MatchPairDetail.BetaTrial = ConstantTable2.ConstantKeyValue(9)
        End If
        ' N is set whether or not the power was valid, as K times M times the key-8 constant.
        MatchPairDetail.N = MatchPairDetail.K * MatchPairDetail.M * ConstantTable2.ConstantKeyValue(8)
    End Sub

    ''' <summary>
    ''' Fills MatchPairDetail from column MatchPair of InData, one field per hash-table row, and
    ''' copies AltHypo, InSolveFor and MatchType from MatchPairType.
    ''' </summary>
    Private Sub GetInputCRSet(ByRef Index As Integer, ByRef InSolveFor As Integer, ByRef MatchPair As Integer,
                              ByRef Power As Double, ByRef N As Double,
                              ByRef MatchPairDetail As PowerTypes.CRMatchPairDetailType, ByRef InData As Double(,),
                              ByRef MatchPairType As PowerTypes.CRMatchPairType)
        Dim MatchType As Integer
        Index = ConstantTable2.ConstantHashValue(0)
        InSolveFor = ConstantTable2.ConstantHashValue(0)
        MatchPairDetail.AltHypo = MatchPairType.AltHypo
        MatchPairDetail.InSolveFor = MatchPairType.InSolveFor
        MatchPairDetail.MatchType = MatchPairType.MatchType
        MatchPairDetail.Power = InData(ConstantTable2.ConstantHashValue(1), MatchPair)
        MatchPairDetail.Alpha = InData(ConstantTable2.ConstantHashValue(2), MatchPair)
        MatchPairDetail.K = InData(ConstantTable2.ConstantHashValue(12), MatchPair)
        MatchPairDetail.M = InData(ConstantTable2.ConstantHashValue(7), MatchPair)
        MatchPairDetail.L1 = InData(ConstantTable2.ConstantHashValue(15), MatchPair)
        MatchPairDetail.L2 = InData(ConstantTable2.ConstantHashValue(8), MatchPair)
        MatchPairDetail.Delta = InData(ConstantTable2.ConstantHashValue(6), MatchPair)
        MatchPairDetail.SD = InData(ConstantTable2.ConstantHashValue(24), MatchPair)
        MatchPairDetail.Rho1 = InData(ConstantTable2.ConstantHashValue(25), MatchPair)
        MatchPairDetail.Rho2 = InData(ConstantTable2.ConstantHashValue(4), MatchPair)
        MatchPairDetail.Rho3 = InData(ConstantTable2.ConstantHashValue(3), MatchPair)
        MatchPairDetail.Tau1 = InData(ConstantTable2.ConstantHashValue(31), MatchPair)
        MatchPairDetail.Tau2 = InData(ConstantTable2.ConstantHashValue(48), MatchPair)
        MatchPairDetail.Tau3 = InData(ConstantTable2.ConstantHashValue(18), MatchPair)
        MatchType = MatchPairType.MatchType
        ' For MatchType 0 the second rho and tau are set equal to the third and written back into
        ' the caller's InData, so the matrix holds the values CompCRPower will use.
        If MatchType = 0 Then
            MatchPairDetail.Rho2 = MatchPairDetail.Rho3
            MatchPairDetail.Tau2 = MatchPairDetail.Tau3
            InData(ConstantTable2.ConstantHashValue(4), MatchPair) = MatchPairDetail.Rho2
            InData(ConstantTable2.ConstantHashValue(48), MatchPair) = MatchPairDetail.Tau2
        End If
        ' T1 and T2 mirror L1 and L2, and each S is its complement against the key-0 constant;
        ' CompCRPower rejects the column unless both S values exceed the key-5 constant.
        MatchPairDetail.T1 = MatchPairDetail.L1
        MatchPairDetail.T2 = MatchPairDetail.L2
        MatchPairDetail.S1 = ConstantTable2.ConstantKeyValue(0) - MatchPairDetail.T1
        MatchPairDetail.S2 = ConstantTable2.ConstantKeyValue(0) - MatchPairDetail.T2
        ' PowerTrial on the source MatchPairType is reset to the key-5 constant, and the Power and
        ' N outputs to the key-9 constant; none of them is computed here.
        MatchPairType.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        Power = ConstantTable2.ConstantKeyValue(9)
        N = ConstantTable2.ConstantKeyValue(9)
    End Sub

    Private Enum PairStage As Integer
        Initial = 0
        Rising = 1
        Falling = 2
        Pending = 3
        [Partial] = 4
        Complete = 5
        Skipped = 6
        Retry = 7
        SD = 8
        R1 = 9
        Extended = 10
        Merged = 11
        T1 = 12
        T2 = 13
        Fallback = 14
        Deferred = 16
        Blocked = 21
        Cancelled = 22
    End Enum
End Module
