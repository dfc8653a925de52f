' Computes power and beta for two kinds of tests, each working from one column of a shared InData
' matrix. BoundsCalculator covers a two-mean test: GetInputNISet copies one column into a
' NoninferiorityInputs structure, and CompNIPower then turns those values into standardized limits
' and evaluates the normal CDF at them. CorrelationSolver covers a two-correlation test:
' CorrToVar2 reads, clamps and transforms both correlations and derives the sample sizes. It then
' calls FillCorrZ and CorrLimits, in that order, to fill ZAlpha and the z limits; CompCorrPower
' turns limits of that kind into power. Every routine passes its results back through ByRef
' parameters and the shared structures rather than return values.
Imports System.Math

Module BoundsCalculator
    ''' <summary>
    ''' Loads the column chosen by Inputs.Column, which the caller must set, with each field taken
    ''' from a fixed row found through the hash table. Error and warning codes are reset first. Both
    ''' counts are raised to the key-0 constant when they fall below it, so they never go under that
    ''' value before CompNIPower divides by them.
    ''' </summary>
    Private Sub GetInputNISet(ByRef InData As Double(,), ByRef Inputs As PassStructures.NoninferiorityInputs)
        Inputs.ErrorCode = ConstantTable2.ConstantHashValue(0)
        Inputs.WarningCode = ConstantTable2.ConstantHashValue(0)
        Inputs.Mean1 = InData(ConstantTable2.ConstantHashValue(15), Inputs.Column)
        Inputs.Mean2 = InData(ConstantTable2.ConstantHashValue(8), Inputs.Column)
        ' The difference is also written into the caller's matrix at the hash-31 row of the same
        ' column, a side effect visible to whoever owns InData.
        InData(ConstantTable2.ConstantHashValue(31), Inputs.Column) = Inputs.Mean1 - Inputs.Mean2
        Inputs.Prob1 = InData(ConstantTable2.ConstantHashValue(25), Inputs.Column)
        Inputs.Prob2 = InData(ConstantTable2.ConstantHashValue(4), Inputs.Column)
        Inputs.SD1 = InData(ConstantTable2.ConstantHashValue(6), Inputs.Column)
        Inputs.SD2 = InData(ConstantTable2.ConstantHashValue(24), Inputs.Column)
        Inputs.Alpha = InData(ConstantTable2.ConstantHashValue(2), Inputs.Column)
        Inputs.Power = InData(ConstantTable2.ConstantHashValue(1), Inputs.Column)
        Inputs.N1 = InData(ConstantTable2.ConstantHashValue(12), Inputs.Column)
        If Inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
            Inputs.N1 = ConstantTable2.ConstantKeyValue(0)
        End If
        Inputs.N2 = InData(ConstantTable2.ConstantHashValue(7), Inputs.Column)
        If Inputs.N2 < ConstantTable2.ConstantKeyValue(0) Then
            Inputs.N2 = ConstantTable2.ConstantKeyValue(0)
        End If
        ' The result counts are only cleared to the key-9 constant here; this routine does not
        ' compute them.
        Inputs.ResultN1 = ConstantTable2.ConstantKeyValue(9)
        Inputs.ResultN2 = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Reads AltHypo and Method, which GetInputNISet does not fill, so both must be set before the
    ''' call; every other input must already hold the values GetInputNISet loaded.
    ''' </summary>
    Private Sub CompNIPower(ByRef Inputs As PassStructures.NoninferiorityInputs)
        Dim VarM, VarN, LowerZ, UpperZ As Double
        Dim TailLow As Double
        Dim Ratio, ZProb2, Margin, TailHigh As Double
        ' Each inline If yields 1 when its mean equals the key-9 constant and 0 otherwise, and the
        ' work runs only when both results equal the hash-0 value; VB's And evaluates both sides.
        ' If the test fails, control drops to the end, where power and beta both take the key-9
        ' constant.
        If If(Inputs.Mean1 = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0) And If(Inputs.Mean2 = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
            ' The value passed to StandardNormalQuantile depends on the test direction. The first case
            ' uses the key-0 constant minus Alpha, and the second uses Alpha as is. Every other
            ' direction divides Alpha by the key-8 constant.
            Select Case Inputs.AltHypo
                Case ConstantTable2.ConstantHashValue(1)
                    Inputs.A = ConstantTable2.ConstantKeyValue(0) - Inputs.Alpha
                Case ConstantTable2.ConstantHashValue(2)
                    Inputs.A = Inputs.Alpha
                Case Else
                    Inputs.A = Inputs.Alpha / ConstantTable2.ConstantKeyValue(8)
            End Select
            Inputs.ZAlpha = ApproximationMath.StandardNormalQuantile(Inputs.A)
            Inputs.MeanDiff = Inputs.Mean1 - Inputs.Mean2
            ' SD squared over N for each group; N1 and N2 were already clamped from below in
            ' GetInputNISet.
            VarM = Inputs.SD1 * Inputs.SD1 / Inputs.N1
            VarN = Inputs.SD2 * Inputs.SD2 / Inputs.N2
            ' Method 0 divides by the combined standard error: with MeanDiff 2, SD1 and SD2 of 4
            ' and N1 and N2 of 16, VarM and VarN are 1 each and 2/1.414 = 1.414, so the limits are
            ' 1.414 minus and plus ZAlpha. A Method outside 0 to 3 leaves both limits at their
            ' default of zero.
            Select Case Inputs.Method
                Case 0
                    LowerZ = Inputs.MeanDiff / Sqrt(VarM + VarN) - Inputs.ZAlpha
                    UpperZ = Inputs.MeanDiff / Sqrt(VarM + VarN) + Inputs.ZAlpha
                Case 1
                    ' Method 1 standardizes by group 1 alone and widens ZAlpha by the ratio of the
                    ' combined to the group-1 standard error; for example, VarM 1 and VarN 3 give
                    ' Ratio sqrt(4)/1 = 2.
                    Ratio = Sqrt(VarM + VarN) / Sqrt(VarM)
                    LowerZ = Inputs.MeanDiff / Sqrt(VarM) - Inputs.ZAlpha * Ratio
                    UpperZ = Inputs.MeanDiff / Sqrt(VarM) + Inputs.ZAlpha * Ratio
                Case 2
                    LowerZ = Inputs.MeanDiff / Sqrt(VarM) - Inputs.ZAlpha
                    UpperZ = Inputs.MeanDiff / Sqrt(VarM) + Inputs.ZAlpha
                Case 3
                    ' Method 3 shifts the mean difference by a margin built from the quantiles of
                    ' Prob1 and Prob2, scaled by the group-2 standard error. Only the two-sided
                    ' branch sets UpperZ, and the one-sided results below read LowerZ alone.
                    ZProb2 = ApproximationMath.StandardNormalQuantile(Inputs.Prob2)
                    Margin = (ApproximationMath.StandardNormalQuantile(Inputs.Prob1) + ZProb2) * Sqrt(VarN)
                    Select Case Inputs.AltHypo
                        Case ConstantTable2.ConstantHashValue(1)
                            LowerZ = (-Margin + Inputs.MeanDiff) / Sqrt(VarM) - Inputs.ZAlpha
                        Case ConstantTable2.ConstantHashValue(2)
                            LowerZ = (Margin + Inputs.MeanDiff) / Sqrt(VarM) - Inputs.ZAlpha
                        Case Else
                            LowerZ = (-Margin + Inputs.MeanDiff) / Sqrt(VarM) + Inputs.ZAlpha
                            UpperZ = (Margin + Inputs.MeanDiff) / Sqrt(VarM) - Inputs.ZAlpha
                    End Select
            End Select
            Select Case Inputs.AltHypo
                Case ConstantTable2.ConstantHashValue(1)
                    Inputs.ResultBeta = ApproximationMath.StandardNormalCdf(LowerZ)
                    Inputs.ResultPower = ConstantTable2.ConstantKeyValue(0) - Inputs.ResultBeta
                    Return
                Case ConstantTable2.ConstantHashValue(2)
                    Inputs.ResultPower = ApproximationMath.StandardNormalCdf(LowerZ)
                    Inputs.ResultBeta = ConstantTable2.ConstantKeyValue(0) - Inputs.ResultPower
                    Return
                Case Else
                    ' After the swap ZHigh holds the larger limit, and power is the CDF mass
                    ' between the two limits.
                    Inputs.ZHigh = LowerZ
                    Inputs.ZLow = UpperZ
                    If Inputs.ZHigh < Inputs.ZLow Then
                        NumericHelpers.SwapDoubleRefs(Inputs.ZHigh, Inputs.ZLow)
                    End If
                    TailHigh = ApproximationMath.StandardNormalCdf(Inputs.ZHigh)
                    TailLow = ApproximationMath.StandardNormalCdf(Inputs.ZLow)
                    Inputs.ResultPower = TailHigh - TailLow
                    Inputs.ResultBeta = ConstantTable2.ConstantKeyValue(0) - Inputs.ResultPower
                    Return
            End Select
        End If
        ' Reached only when the mean test above fails, because every branch inside it returns.
        Inputs.ResultPower = ConstantTable2.ConstantKeyValue(9)
        Inputs.ResultBeta = ConstantTable2.ConstantKeyValue(9)
    End Sub

    Private Enum SolverStage As Integer
        Unset = 0
        Lower = 1
        Upper = 2
        N1 = 3
        Mean = 4
        M1 = 5
        M2 = 6
        S1 = 7
        S2 = 8
        Variance = 9
        Scale = 10
        Shape = 11
        Offset = 12
        Limit = 13
    End Enum
End Module

Module CorrelationSolver
    ''' <summary>
    ''' Fills every quantity the two-correlation power step needs for one column. It reads and
    ''' clamps both correlations and transforms them, sets AltHypo, derives N1 and N2, and then
    ''' fills StdErr, Beta, ZAlpha and the z limits.
    ''' </summary>
    Private Sub CorrToVar2(ByRef Index As Integer, ByRef ErrorCode As Integer, ByRef Column As Integer,
                           ByRef ResultN1 As Double, ByRef ResultN2 As Double, ByRef R1 As Double, ByRef R2 As Double,
                           ByRef Alpha As Double, ByRef Power As Double, ByRef N1 As Double, ByRef N2 As Double,
                           ByRef InData As Double(,), ByRef StdErr As Double, ByRef Beta As Double, ByRef ZAlpha As Double,
                           ByRef Z1 As Double, ByRef Z2 As Double, ByRef DeltaZ As Double, ByRef LowerZ As Double,
                           ByRef UpperZ As Double, ByRef PassCorrelations2 As PowerTypes.PassCorr2Type)
        Dim AltHypo2 As PASS_2025.Enums._AltHypo2
        Dim Product As Double
        Index = ConstantTable2.ConstantHashValue(0)
        ErrorCode = ConstantTable2.ConstantHashValue(0)
        R1 = InData(ConstantTable2.ConstantHashValue(7), Column)
        R2 = InData(ConstantTable2.ConstantHashValue(15), Column)
        ' Both correlations are clamped just inside -1 and 1 (key 287 is 1 - 1E-10) before the
        ' transform, so the logarithm below sees finite values.
        If R1 <= ConstantTable2.ConstantKeyValue(49) Then
            R1 = -ConstantTable2.ConstantKeyValue(287)
        End If
        If R2 <= ConstantTable2.ConstantKeyValue(49) Then
            R2 = -ConstantTable2.ConstantKeyValue(287)
        End If
        If R1 >= ConstantTable2.ConstantKeyValue(0) Then
            R1 = ConstantTable2.ConstantKeyValue(287)
        End If
        If R2 >= ConstantTable2.ConstantKeyValue(0) Then
            R2 = ConstantTable2.ConstantKeyValue(287)
        End If
        ' Each correlation becomes the key-11 constant times the log of (key-0 + R) over (key-0 -
        ' R); only the difference Z2 minus Z1 is used later, in CorrLimits.
        Z1 = ConstantTable2.ConstantKeyValue(11) * Log((ConstantTable2.ConstantKeyValue(0) + R1) / (ConstantTable2.ConstantKeyValue(0) - R1))
        Z2 = ConstantTable2.ConstantKeyValue(11) * Log((ConstantTable2.ConstantKeyValue(0) + R2) / (ConstantTable2.ConstantKeyValue(0) - R2))
        Alpha = InData(ConstantTable2.ConstantHashValue(8), Column)
        Power = InData(ConstantTable2.ConstantHashValue(1), Column)
        AltHypo2 = PassCorrelations2.AltHypo2
        ' For AltHypo2 hash-1 the one-sided direction follows the larger correlation, and ties go
        ' to the hash-2 direction; hash-2 sets the hash-12 value. Any other AltHypo2 leaves
        ' AltHypo as it was, and FillCorrZ branches on it later.
        Select Case AltHypo2
            Case ConstantTable2.ConstantHashValue(1)
                If R1 > R2 Then
                    PassCorrelations2.AltHypo = CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._AltHypo)
                Else
                    PassCorrelations2.AltHypo = CType(ConstantTable2.ConstantHashValue(2), PASS_2025.Enums._AltHypo)
                End If
            Case ConstantTable2.ConstantHashValue(2)
                PassCorrelations2.AltHypo = CType(ConstantTable2.ConstantHashValue(12), PASS_2025.Enums._AltHypo)
        End Select
        ' UseR sets how the counts come from rows hash-2 and hash-12. Mode 0 reads both directly;
        ' mode 1 treats row hash-12 as a multiplier of N1, so N1 of 20 and 1.5 give N2 of 30. Mode
        ' 2 treats row hash-2 as a total and takes N1 as that total times row hash-12 over the
        ' key-10 constant. Any other mode keeps the N1 and N2 passed in.
        Select Case PassCorrelations2.UseR
            Case 0
                N1 = NumericHelpers.RoundHalfAway(InData(ConstantTable2.ConstantHashValue(2), Column))
                If N1 < ConstantTable2.ConstantKeyValue(0) Then
                    N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                N2 = NumericHelpers.RoundHalfAway(InData(ConstantTable2.ConstantHashValue(12), Column))
            Case 1
                N1 = NumericHelpers.RoundHalfAway(InData(ConstantTable2.ConstantHashValue(2), Column))
                If N1 < ConstantTable2.ConstantKeyValue(0) Then
                    N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                Product = N1 * InData(ConstantTable2.ConstantHashValue(12), Column)
                N2 = Abs(NumericHelpers.RoundHalfAway(Product))
            Case 2
                Product = NumericHelpers.RoundHalfAway(InData(ConstantTable2.ConstantHashValue(2), Column)) * InData(ConstantTable2.ConstantHashValue(12), Column) / ConstantTable2.ConstantKeyValue(10)
                N1 = Abs(NumericHelpers.RoundHalfAway(Product))
                If N1 < ConstantTable2.ConstantKeyValue(0) Then
                    N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                ' N2 is the remainder of the rounded row-2 total after the rounded N1.
                N2 = Abs(NumericHelpers.RoundHalfAway(InData(ConstantTable2.ConstantHashValue(2), Column)) - N1)
        End Select
        ' N2 gets its lower clamp here for every mode; N1 is clamped only inside the three known
        ' modes.
        If N2 < ConstantTable2.ConstantKeyValue(0) Then
            N2 = ConstantTable2.ConstantKeyValue(0)
        End If
        ' Each If yields 1 when a count is below the key-50 constant, so StdErr is computed only
        ' when both counts reach it, from the reciprocals of each count less the key-51 constant.
        ' Otherwise StdErr is the key-9 constant, which CorrLimits and CompCorrPower test for.
        If If(Not (N1 >= ConstantTable2.ConstantKeyValue(50)), 1, 0) = ConstantTable2.ConstantHashValue(0) And If(Not (N2 >= ConstantTable2.ConstantKeyValue(50)), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
            StdErr = Sqrt(ConstantTable2.ConstantKeyValue(0) / (N1 - ConstantTable2.ConstantKeyValue(51)) + ConstantTable2.ConstantKeyValue(0) / (N2 - ConstantTable2.ConstantKeyValue(51)))
        Else
            StdErr = ConstantTable2.ConstantKeyValue(9)
        End If
        Beta = ConstantTable2.ConstantKeyValue(0) - Power
        ' FillCorrZ has to run before CorrLimits, since CorrLimits scales ZAlpha by StdErr.
        FillCorrZ(Alpha, ZAlpha, PassCorrelations2)
        CorrLimits(ZAlpha, Z1, Z2, StdErr, DeltaZ, LowerZ, UpperZ, PassCorrelations2)
        ResultN1 = ConstantTable2.ConstantKeyValue(9)
        ResultN2 = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Standardizes Z and the limits by StdErr and evaluates the normal CDF. StdErr must exceed the
    ''' key-5 constant and differ from the key-9 constant, or both results take the key-9 constant.
    ''' An AltHypo offset of 0 reads power from the CDF, 1 reads beta from it, and 2 takes the mass
    ''' between the sorted limits; any other offset leaves Power and Beta untouched.
    ''' </summary>
    Private Sub CompCorrPower(ByRef Z As Double, ByRef LowerZ As Double, ByRef UpperZ As Double, ByRef StdErr As Double,
                              ByRef Power As Double, ByRef Beta As Double, ByRef PassCorrelations2 As PowerTypes.PassCorr2Type)
        Dim TailHigh As Double
        Dim ZRatio, HighZ, LowZ, TailLow As Double
        If StdErr > ConstantTable2.ConstantKeyValue(5) And If(StdErr = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
            Select Case CInt(PassCorrelations2.AltHypo) - ConstantTable2.ConstantHashValue(1)
                Case 0
                    ZRatio = Z / StdErr
                    Power = ApproximationMath.StandardNormalCdf(ZRatio)
                    Beta = ConstantTable2.ConstantKeyValue(0) - Power
                Case 1
                    ZRatio = Z / StdErr
                    Beta = ApproximationMath.StandardNormalCdf(ZRatio)
                    Power = ConstantTable2.ConstantKeyValue(0) - Beta
                Case 2
                    HighZ = UpperZ / StdErr
                    LowZ = LowerZ / StdErr
                    If HighZ < LowZ Then
                        NumericHelpers.SwapDoubleRefs(HighZ, LowZ)
                    End If
                    TailLow = ApproximationMath.StandardNormalCdf(LowZ)
                    TailHigh = ApproximationMath.StandardNormalCdf(HighZ)
                    Power = TailHigh - TailLow
                    Beta = ConstantTable2.ConstantKeyValue(0) - Power
            End Select
        Else
            Beta = ConstantTable2.ConstantKeyValue(9)
            Power = ConstantTable2.ConstantKeyValue(9)
        End If
    End Sub

    ''' <summary>
    ''' Branches on AltHypo2, unlike FillCorrZ, which uses AltHypo. Hash-1 gives a single shifted
    ''' DeltaZ; hash-2 gives an interval around Z2 minus Z1 with half-width ZAlpha times StdErr, so
    ''' a difference of 0.3 and a half-width of 0.2 give 0.1 and 0.5.
    ''' </summary>
    Private Sub CorrLimits(ByRef ZAlpha As Double, ByRef Z1 As Double, ByRef Z2 As Double, ByRef StdErr As Double,
                           ByRef DeltaZ As Double, ByRef LowerZ As Double, ByRef UpperZ As Double,
                           ByRef PassCorrelations2 As PowerTypes.PassCorr2Type)
        If StdErr <> ConstantTable2.ConstantKeyValue(9) Then
            Select Case PassCorrelations2.AltHypo2
                Case ConstantTable2.ConstantHashValue(1)
                    DeltaZ = Z2 - Z1 + ZAlpha * StdErr
                Case ConstantTable2.ConstantHashValue(2)
                    ' LowerZ briefly holds the half-width, so UpperZ has to be computed before
                    ' LowerZ is overwritten. The swap then keeps LowerZ no greater than UpperZ
                    ' even when the half-width is negative.
                    LowerZ = ZAlpha * StdErr
                    UpperZ = Z2 - Z1 + LowerZ
                    LowerZ = Z2 - Z1 - LowerZ
                    If LowerZ > UpperZ Then
                        NumericHelpers.SwapDoubleRefs(LowerZ, UpperZ)
                    End If
            End Select
        Else
            ' A StdErr equal to the key-9 constant passes that same value to all three limits.
            DeltaZ = ConstantTable2.ConstantKeyValue(9)
            LowerZ = ConstantTable2.ConstantKeyValue(9)
            UpperZ = ConstantTable2.ConstantKeyValue(9)
        End If
    End Sub

    ''' <summary>
    ''' The AltHypo offset picks the probability: the key-0 constant minus Alpha, Alpha itself, or
    ''' Alpha over the key-8 constant. Any other offset leaves AlphaTail at its default of zero
    ''' before the quantile call.
    ''' </summary>
    Private Sub FillCorrZ(ByRef Alpha As Double, ByRef ZAlpha As Double, ByRef PassCorrelations2 As PowerTypes.PassCorr2Type)
        Dim AlphaTail As Double
        Select Case CInt(PassCorrelations2.AltHypo) - ConstantTable2.ConstantHashValue(1)
            Case 0 : AlphaTail = ConstantTable2.ConstantKeyValue(0) - Alpha
            Case 1 : AlphaTail = Alpha
            Case 2 : AlphaTail = Alpha / ConstantTable2.ConstantKeyValue(8)
        End Select
        ZAlpha = ApproximationMath.StandardNormalQuantile(AlphaTail)
    End Sub

    ''' <summary>
    ''' For AltHypo2 hash-1, solving for the hash-7 target takes the direction straight from Search
    ''' without reading the arrays. Otherwise each R1/R2 pair is folded through
    ''' ResolveAlternativeDirection, which receives the direction so far, so the value stored on
    ''' entry is the starting point. The scan stops as soon as the hash-12 value appears.
    ''' </summary>
    Private Sub SetAltHypoDirection(Counts As Integer(), R1Values As Double(), R2Values As Double(), ByRef PassCorrelations2 As PowerTypes.PassCorr2Type)
        Dim AltHypo2 As PASS_2025.Enums._AltHypo2 = PassCorrelations2.AltHypo2
        Dim i, k As Integer
        Select Case AltHypo2
            Case ConstantTable2.ConstantHashValue(1)
                If PassCorrelations2.SolveFor = ConstantTable2.ConstantHashValue(7) Then
                    If PassCorrelations2.Search = ConstantTable2.ConstantHashValue(1) Then
                        PassCorrelations2.AltHypoDirection = CType(ConstantTable2.ConstantHashValue(2), PASS_2025.Enums._AltHypoDirection2)
                        Return
                    End If
                    PassCorrelations2.AltHypoDirection = CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._AltHypoDirection2)
                    Return
                End If
                ' Both arrays are read from index hash-1 up to Counts(hash-7) and Counts(hash-15),
                ' so each must be at least that long.
                For i = ConstantTable2.ConstantHashValue(1) To Counts(ConstantTable2.ConstantHashValue(7)) Step ConstantTable2.ConstantHashValue(1)
                    For k = ConstantTable2.ConstantHashValue(1) To Counts(ConstantTable2.ConstantHashValue(15)) Step ConstantTable2.ConstantHashValue(1)
                        PassCorrelations2.AltHypoDirection = ArrayHelpers.ResolveAlternativeDirection(R1Values(i), R2Values(k), PassCorrelations2.AltHypoDirection)
                        If PassCorrelations2.AltHypoDirection = ConstantTable2.ConstantHashValue(12) Then
                            Return
                        End If
                    Next k
                Next i
            Case ConstantTable2.ConstantHashValue(2)
                PassCorrelations2.AltHypoDirection = CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._AltHypoDirection2)
        End Select
    End Sub

    Private Enum AltHypoStage As Integer
        Idle = 0
        Power = 1
        N1 = 2
        Sampling = 3
        Matched = 4
        Paired = 5
        Alpha = 6
        Tested = 7
        Rejected = 8
        N = 9
        Accepted = 10
        Finished = 11
    End Enum
End Module
