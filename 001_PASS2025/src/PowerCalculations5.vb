' Computes the trial power and its complement for equivalence-style mean comparisons (two-sample,
' one-sample and log-normal ratio), the critical bounds and noncentral-t power those calculations
' share, and the critical counts and powers for a single-proportion test. Every routine reads and
' writes through ByRef records, ending with PowerTrial and BetaTrial or, for proportions, per-test
' Power, Beta and ActAlpha entries in the T array. Results are kept between ConstantKeyValue(5)
' and ConstantKeyValue(0), and BetaTrial is always set as ConstantKeyValue(0) minus the stored
' power. ComputeProp1ZCriticals fills R01, R02, ActAlpha and each ZCrit, which
' ComputeProp1TestPowers then reads, so it has to run first. Many steps run inside dispatch loops
' that XOR a state variable with a table value and branch on the result.
Imports System.Math

Module PowerCalculations5
    ''' <summary>
    ''' Writes PASS.DF, PASS.Ns, PowerTrial and BetaTrial back into the caller's record. With COType
    ''' 0 it builds symmetric t bounds from the quantile at ConstantKeyValue(0) - Alpha, splits N
    ''' into group sizes, and takes the difference of two OwensQ evaluations. With any other COType
    ''' it picks a degrees-of-freedom formula and a constant for that type, then subtracts two
    ''' Student t CDF values. Both branches share the final clamp.
    ''' </summary>
    Public Sub ComputeEquivalencePowerTwoSample(ByRef PASS As AdjustmentModels.PASSEquivRType)
        Dim DeltaL As Double, DeltaU As Double, CritValue As Double, GroupN As Double, SLUy As Double, SLLy As Double, SL As Double, Tbhtn As Double, DFAdj As Double, Sl1 As Double, LowerValue As Double, UpperValue As Double, tU As Double, N1nn As Double, Tbhty As Double, Tb As Double
        Dim Tbhto As Double
        Dim coType As Integer, stateC As Integer
        Dim stateA As Integer, stateB As Integer, designFlag As Integer

        If PASS.COType = 0 Then
            ' PASS.DF is stored in the record rather than in a local, so the quantile step and
            ' both OwensQ calls below read this value.
            PASS.DF = PASS.N - ConstantTable2.ConstantKeyValue(8)
            GoTo InitA
StepA:
            ' Each pass XORs stateA with ConstantHashValue(208), runs the selected step, and
            ' stores the next raw state. The loop starts from ConstantHashValue(30). It leaves
            ' only through case 177, which goes to SingleDesign when DesignType is 0, or through
            ' case 183, which sets designFlag to 1. The steps read each other's results: SL from
            ' case 179 feeds SLLy and SLUy, and UpperValue = Sqrt(DF) is the divisor those bounds
            ' are scaled by.
            stateA = stateA Xor ConstantTable2.ConstantHashValue(208)
            Select Case stateA
                Case 175
                    ' Tb is the probability handed to StudentTQuantile in case 179, so SL is the t
                    ' quantile at ConstantKeyValue(0) minus Alpha with PASS.DF degrees of freedom.
                    Tb = ConstantTable2.ConstantKeyValue(0) - PASS.Alpha
                    stateA = 0
                    GoTo StepA
                Case 176
                    SLLy = SL
                    stateA = 1
                    GoTo StepA
                Case 177
                    If PASS.DesignType = 0 Then
                        GoTo SingleDesign
                    End If
                    stateA = 4
                    GoTo StepA
                Case 178
                    ' SLUy takes the negated quantile while SLLy keeps its sign, so the two OwensQ
                    ' calls receive bounds that mirror each other around zero.
                    SLUy = -SL
                    stateA = 7
                    GoTo StepA
                Case 179
                    SL = ApproximationMath.StudentTQuantile(Tb, PASS.DF)
                    stateA = 3
                    GoTo StepA
                Case 180
                    UpperValue = Sqrt(PASS.DF)
                    stateA = 5
                    GoTo StepA
                Case 181
                    UpperValue = SLUy / UpperValue
                    stateA = 2
                    GoTo StepA
                Case 182
                    LowerValue = SLLy / UpperValue
                    stateA = 6
                    GoTo StepA
                Case 183
                    designFlag = 1
                    GoTo DesignChosen
            End Select
InitA:
            stateA = ConstantTable2.ConstantHashValue(30)
            GoTo StepA
SingleDesign:
            designFlag = 0
DesignChosen:
            ' Tbhto multiplies the variance term inside Sl1. A DesignType of 0 uses
            ' ConstantKeyValue(11) and every other design uses ConstantKeyValue(0), so the design
            ' only changes the scale that Tbhtn and Tbhty are divided by.
            If designFlag = 0 Then
                Tbhto = ConstantTable2.ConstantKeyValue(11)
            Else
                Tbhto = ConstantTable2.ConstantKeyValue(0)
            End If
            ' DistributeAmount fills PASS.Ns from N across NumNs groups. Sl1 then reads the
            ' entries at ConstantHashValue(1) and ConstantHashValue(2), so this call must come
            ' before the second dispatch loop.
            NumericHelpers.DistributeAmount(PASS.NumNs, PASS.N, PASS.Ns)
            GoTo InitB
StepB:
            ' The second dispatch XORs with ConstantHashValue(191) and starts from
            ' ConstantHashValue(31). Sl1 (case 184) has to be set before Tbhtn (186) and Tbhty
            ' (182), because both divide by it. The loop exits through case 183 to SplitT when
            ' LowerValue and UpperValue differ, or through case 187 straight to ComputeProbs,
            ' using the undivided tU from case 185.
            stateB = stateB Xor ConstantTable2.ConstantHashValue(191)
            Select Case stateB
                Case 182
                    ' Tbhty and Tbhtn measure TMean - RMean from ThetaU and from ThetaL in units
                    ' of Sl1. For example, TMean 10, RMean 9, ThetaU 2 and Sl1 0.5 give Tbhty = (1
                    ' - 2) / 0.5 = -2.
                    Tbhty = (PASS.TMean - PASS.RMean - PASS.ThetaU) / Sl1
                    stateB = 3
                    GoTo StepB
                Case 183
                    ' SplitT divides by LowerValue - UpperValue, so it is only reached when the
                    ' two differ. Equal values keep tU as the plain difference Tbhtn - Tbhty and
                    ' avoid a zero denominator.
                    If LowerValue <> UpperValue Then
                        GoTo SplitT
                    End If
                    stateB = 13
                    GoTo StepB
                Case 184
                    ' Sl1 is Sigma times the square root of Tbhto times the sum of
                    ' ConstantKeyValue(0) over each group size. It shrinks as either group grows,
                    ' which makes Tbhtn and Tbhty larger in magnitude.
                    Sl1 = PASS.Sigma * Sqrt(Tbhto * (ConstantTable2.ConstantKeyValue(0) / PASS.Ns(ConstantTable2.ConstantHashValue(1)) + ConstantTable2.ConstantKeyValue(0) / PASS.Ns(ConstantTable2.ConstantHashValue(2))))
                    stateB = 14
                    GoTo StepB
                Case 185
                    tU = Tbhtn - Tbhty
                    stateB = 15
                    GoTo StepB
                Case 186
                    Tbhtn = (PASS.TMean - PASS.RMean - PASS.ThetaL) / Sl1
                    stateB = 2
                    GoTo StepB
                Case 187
                    GoTo ComputeProbs
            End Select
InitB:
            stateB = ConstantTable2.ConstantHashValue(31)
            GoTo StepB
SplitT:
            ' tU is the gap between the two standardized distances, rescaled by the gap between
            ' the bounds from the first loop.
            tU = (Tbhtn - Tbhty) / (LowerValue - UpperValue)
ComputeProbs:
            ' The lower OwensQ uses SLLy and Tbhtn, the upper one uses SLUy and Tbhty, and
            ' PowerTrial is upper minus lower. When Tbhty equals ConstantKeyValue(5), the second
            ' OwensQ is skipped and Alpha stands in for it.
            LowerValue = ApproximationMath.OwensQ(PASS.DF, SLLy, Tbhtn, tU)
            If Tbhty <> ConstantTable2.ConstantKeyValue(5) Then
                UpperValue = ApproximationMath.OwensQ(PASS.DF, SLUy, Tbhty, tU)
            Else
                UpperValue = PASS.Alpha
            End If
            PASS.PowerTrial = UpperValue - LowerValue
        Else
            ' The offset of COType from ConstantHashValue(1) picks one of four (GroupN, DFAdj,
            ' N1nn) sets. Any other offset leaves all three at their zero initial values. GroupN
            ' is N / NumNs, DFAdj is a linear function of it, and N1nn is a type constant. For
            ' example, N 40 and NumNs 2 give GroupN 20.
            coType = PASS.COType
            Select Case coType - ConstantTable2.ConstantHashValue(1)
                Case 0
                    GroupN = PASS.N / PASS.NumNs
                    DFAdj = ConstantTable2.ConstantKeyValue(50) * GroupN - ConstantTable2.ConstantKeyValue(50)
                    N1nn = ConstantTable2.ConstantKeyValue(142)
                Case 1
                    GroupN = PASS.N / PASS.NumNs
                    DFAdj = ConstantTable2.ConstantKeyValue(14) * GroupN - ConstantTable2.ConstantKeyValue(154)
                    N1nn = ConstantTable2.ConstantKeyValue(321)
                Case 2
                    GroupN = PASS.N / PASS.NumNs
                    DFAdj = ConstantTable2.ConstantKeyValue(50) * GroupN - ConstantTable2.ConstantKeyValue(51)
                    N1nn = ConstantTable2.ConstantKeyValue(8)
                Case 3
                    GroupN = PASS.N / PASS.NumNs
                    DFAdj = ConstantTable2.ConstantKeyValue(138) * GroupN - ConstantTable2.ConstantKeyValue(154)
                    N1nn = ConstantTable2.ConstantKeyValue(267)
            End Select

            '
            ' ***** Compute an estimate of power *****
            '
            Tb = ConstantTable2.ConstantKeyValue(0) - PASS.Alpha
            GoTo InitC
StepC:
            ' The third dispatch XORs stateC with ConstantHashValue(678), starts from SeedKey(85),
            ' and exits only through case -165. CritValue (-166) and the scaled distances (-172,
            ' -170, then -169, -167) have to exist before DeltaL and DeltaU are formed, and the
            ' two CDFs come last. Case -174 takes its next state from
            ' SampleSizeCalculator2.SelectConstant(81) rather than from a literal.
            stateC = stateC Xor ConstantTable2.ConstantHashValue(678)
            Select Case stateC
                Case -174
                    DeltaL = CritValue - Tbhtn
                    stateC = SampleSizeCalculator2.SelectConstant(81)
                    GoTo StepC
                Case -173
                    DeltaU = Tbhty - CritValue
                    stateC = -19
                    GoTo StepC
                Case -172
                    ' Tbhtn is the distance from ThetaL up to TMean, and Tbhty is the distance
                    ' from TMean up to ThetaU, both in Sigma units. Both are positive when TMean
                    ' lies between the bounds.
                    Tbhtn = (PASS.TMean - PASS.ThetaL) / PASS.Sigma
                    stateC = -30
                    GoTo StepC
                Case -171
                    UpperValue = ApproximationMath.StudentTCdf(DeltaL, DFAdj)
                    stateC = -18
                    GoTo StepC
                Case -170
                    Tbhty = (PASS.ThetaU - PASS.TMean) / PASS.Sigma
                    stateC = -20
                    GoTo StepC
                Case -169
                    ' Dividing by Sqrt(Abs(N1nn / GroupN)) grows the distance as GroupN grows. If
                    ' N1nn / GroupN were 0.25, the distance would double. Abs keeps the square
                    ' root real whatever the sign of N1nn.
                    Tbhtn /= Sqrt(Abs(N1nn / GroupN))
                    stateC = -25
                    GoTo StepC
                Case -168
                    LowerValue = ApproximationMath.StudentTCdf(DeltaU, DFAdj)
                    stateC = -31
                    GoTo StepC
                Case -167
                    Tbhty /= Sqrt(Abs(N1nn / GroupN))
                    stateC = -26
                    GoTo StepC
                Case -166
                    CritValue = ApproximationMath.StudentTQuantile(Tb, DFAdj)
                    stateC = -29
                    GoTo StepC
                Case -165
                    GoTo EstimateDone
            End Select
InitC:
            stateC = Support.ValueSource.SeedKey(85)
            GoTo StepC
EstimateDone:
            ' PowerTrial is StudentTCdf(Tbhty - CritValue) minus StudentTCdf(CritValue - Tbhtn),
            ' both with DFAdj. For example, with both distances 3, a critical value of 1.7 and
            ' many degrees of freedom, this is about 0.903 - 0.097 = 0.806. Close bounds can make
            ' the difference negative, and the clamp below then raises it.
            PASS.PowerTrial = LowerValue - UpperValue
        End If
        ' Both branches meet here. Power below ConstantKeyValue(5) is raised and power above
        ' ConstantKeyValue(0) is lowered, so BetaTrial, set next as the complement, stays in the
        ' same range.
        If PASS.PowerTrial < ConstantTable2.ConstantKeyValue(5) Then
            PASS.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        End If
        If PASS.PowerTrial > ConstantTable2.ConstantKeyValue(0) Then
            PASS.PowerTrial = ConstantTable2.ConstantKeyValue(0)
        End If
        PASS.BetaTrial = ConstantTable2.ConstantKeyValue(0) - PASS.PowerTrial
    End Sub


    ''' <summary>
    ''' Writes PASS.ThetaL and PASS.DF, then PowerTrial and BetaTrial. COType 0 uses a noncentral t
    ''' CDF, with AltHypo choosing the tail. Other COTypes standardize TMean - ThetaL by Sigma and a
    ''' group-size factor and use a central t CDF, on the lower side when HighMeans is 0 and on the
    ''' upper side otherwise.
    ''' </summary>
    Public Sub ComputeEquivalencePowerOneSample(ByRef PASS As AdjustmentModels.PASSEquivRType)
        Dim ShiftValue As Double, Mxgr As Double, ThetaN As Double, MeanProb As Double, N1nn As Double
        Dim CritValue As Double, Tcalc As Double, MeanU As Double, Tc As Double, tal As Double, MeanL As Double, ThetaL As Double, Zeff As Double
        Dim altHypo As Integer
        Dim mtal As Double
        Dim coType As Integer, stateA As Integer, stateB As Integer, stateC As Integer

        ' Sets the sign of ThetaL from HighMeans and TestType. It is negative when both are 0 or
        ' both are nonzero, and positive when exactly one is 0. For example, EVal of 3 or -3 gives
        ' -3 when both flags are 0. The caller's ThetaL is overwritten.
        If PASS.HighMeans = 0 Then
            If PASS.TestType = 0 Then
                PASS.ThetaL = -Abs(PASS.EVal)
            Else
                PASS.ThetaL = Abs(PASS.EVal)
            End If
        Else
            If PASS.TestType = 0 Then
                PASS.ThetaL = Abs(PASS.EVal)
            Else
                PASS.ThetaL = -Abs(PASS.EVal)
            End If
        End If

        If PASS.COType = 0 Then

            ' Load local variables with values from the record
            ' buffer to make the code easier to read.
            ThetaL = PASS.ThetaL
            MeanL = PASS.TMean

            ' When ThetaL - MeanL equals ConstantKeyValue(5), MeanL is moved by
            ' ConstantKeyValue(29) times S, so tal is not computed from that exact difference.
            If ThetaL - MeanL = ConstantTable2.ConstantKeyValue(5) Then
                MeanL = ThetaL + ConstantTable2.ConstantKeyValue(29) * PASS.S
            End If

            PASS.DF = PASS.N - ConstantTable2.ConstantKeyValue(8)

            ' An S above ConstantKeyValue(5) gives tal = (ThetaL - MeanL) / Tc, with Tc computed
            ' next. Otherwise the division by S is skipped and the difference over Sqrt(N) is
            ' scaled by ConstantKeyValue(10).
            If PASS.S > ConstantTable2.ConstantKeyValue(5) Then
                tal = (ThetaL - MeanL) / (PASS.S * Sqrt(ConstantTable2.ConstantKeyValue(8) / PASS.N))
            Else
                tal = (ThetaL - MeanL) / Sqrt(PASS.N) * ConstantTable2.ConstantKeyValue(10)
            End If

            ' Tc equals the denominator of tal when S is above ConstantKeyValue(5). Tcalc = MeanU
            ' / Tc - (ThetaL - MeanL) / Tc + tal, so the last two terms cancel and Tcalc is simply
            ' the t quantile. The noncentrality tal then carries all of the effect size.
            Tc = PASS.S * Sqrt(ConstantTable2.ConstantKeyValue(8) / PASS.N)
            altHypo = PASS.AltHypo
            ' An AltHypo equal to ConstantHashValue(1) uses the quantile at Alpha and takes the
            ' CDF as power. An AltHypo equal to ConstantHashValue(2) uses the quantile at
            ' ConstantKeyValue(0) - Alpha and takes the CDF as beta. Any other value leaves
            ' PowerTrial as the record already held it before the clamp.
            Select Case altHypo
                Case ConstantTable2.ConstantHashValue(1)
                    MeanU = ApproximationMath.StudentTQuantile(PASS.Alpha, PASS.DF) * Tc
                    If Tc > ConstantTable2.ConstantKeyValue(5) Then
                        Tcalc = (MeanU - (ThetaL - MeanL)) / Tc + tal
                    Else
                        Tcalc = (MeanU - (ThetaL - MeanL)) * ConstantTable2.ConstantKeyValue(19) + tal
                    End If

                    PASS.PowerTrial = ApproximationMath.NoncentralTCdf(Tcalc, PASS.DF, tal)
                    PASS.BetaTrial = ConstantTable2.ConstantKeyValue(0) - PASS.PowerTrial
                Case ConstantTable2.ConstantHashValue(2)
                    mtal = ConstantTable2.ConstantKeyValue(0) - PASS.Alpha
                    MeanU = ApproximationMath.StudentTQuantile(mtal, PASS.DF) * Tc
                    If Tc > ConstantTable2.ConstantKeyValue(5) Then
                        Tcalc = (MeanU - (ThetaL - MeanL)) / Tc + tal
                    Else
                        Tcalc = (MeanU - (ThetaL - MeanL)) * ConstantTable2.ConstantKeyValue(19) + tal
                    End If

                    PASS.BetaTrial = ApproximationMath.NoncentralTCdf(Tcalc, PASS.DF, tal)
                    PASS.PowerTrial = ConstantTable2.ConstantKeyValue(0) - PASS.BetaTrial
            End Select
        Else
            ' These are the same four per-type sets as in the two-sample routine, with Mxgr as N /
            ' NumNs, ThetaN as the degrees of freedom, and N1nn as the type constant. Offset 0
            ' sets N1nn and ThetaN through a short dispatch (XOR with ConstantHashValue(633),
            ' seeded ConstantHashValue(8)) that exits through case 178 to CritStep. Offsets 1 to 3
            ' fall through to CritStep after End Select.
            coType = PASS.COType
            Select Case coType - ConstantTable2.ConstantHashValue(1)
                Case 0
                    Mxgr = PASS.N / PASS.NumNs
                    GoTo InitA
StepA:
                    stateA = stateA Xor ConstantTable2.ConstantHashValue(633)
                    Select Case stateA
                        Case 176
                            N1nn = ConstantTable2.ConstantKeyValue(142)
                            stateA = 5
                            GoTo StepA
                        Case 177
                            ThetaN = ConstantTable2.ConstantKeyValue(50) * Mxgr - ConstantTable2.ConstantKeyValue(50)
                            stateA = 7
                            GoTo StepA
                        Case 178
                            GoTo CritStep
                    End Select
InitA:
                    stateA = ConstantTable2.ConstantHashValue(8)
                    GoTo StepA
                Case 1
                    Mxgr = PASS.N / PASS.NumNs
                    ThetaN = ConstantTable2.ConstantKeyValue(14) * Mxgr - ConstantTable2.ConstantKeyValue(154)
                    N1nn = ConstantTable2.ConstantKeyValue(321)
                Case 2
                    Mxgr = PASS.N / PASS.NumNs
                    ThetaN = ConstantTable2.ConstantKeyValue(50) * Mxgr - ConstantTable2.ConstantKeyValue(51)
                    N1nn = ConstantTable2.ConstantKeyValue(8)
                Case 3
                    Mxgr = PASS.N / PASS.NumNs
                    ThetaN = ConstantTable2.ConstantKeyValue(138) * Mxgr - ConstantTable2.ConstantKeyValue(154)
                    N1nn = ConstantTable2.ConstantKeyValue(267)
            End Select
CritStep:
            mtal = ConstantTable2.ConstantKeyValue(0) - PASS.Alpha
            ' ThetaN is passed where the degrees of freedom go in the other calls to
            ' StudentTQuantile.
            CritValue = ApproximationMath.StudentTQuantile(mtal, ThetaN)
            ' On the lower side, Zeff = (TMean - ThetaL) / Sigma is scaled by Sqrt(Mxgr /
            ' Abs(N1nn)) and reduced by CritValue, and its t CDF becomes PowerTrial. This dispatch
            ' XORs with ConstantHashValue(681), starts from SeedKey(76), and its exit at case -166
            ' jumps directly to Clamp, skipping the upper-side code.
            If PASS.HighMeans = 0 Then
                Zeff = (PASS.TMean - PASS.ThetaL) / PASS.Sigma
                GoTo InitB
StepB:
                stateB = stateB Xor ConstantTable2.ConstantHashValue(681)
                Select Case stateB
                    Case -170
                        ShiftValue = Zeff - CritValue
                        stateB = -31
                        GoTo StepB
                    Case -169
                        MeanProb = ApproximationMath.StudentTCdf(ShiftValue, ThetaN)
                        stateB = -17
                        GoTo StepB
                    Case -168
                        Zeff /= Sqrt(Abs(N1nn / Mxgr))
                        stateB = -32
                        GoTo StepB
                    Case -167
                        PASS.PowerTrial = MeanProb
                        stateB = -20
                        GoTo StepB
                    Case -166
                        GoTo Clamp
                End Select
InitB:
                stateB = Support.ValueSource.SeedKey(76)
                GoTo StepB
            End If
            ' On the upper side, Zeff has the opposite sign and ShiftValue = CritValue - Zeff, so
            ' PowerTrial is ConstantKeyValue(0) minus the CDF. This dispatch XORs with
            ' ConstantHashValue(271), starts from ConstantHashValue(7), and leaves through case
            ' 173. Case 171 takes its next state from ConstantHashValue(15).
            Zeff = -(PASS.TMean - PASS.ThetaL) / PASS.Sigma
            GoTo InitC
StepC:
            stateC = stateC Xor ConstantTable2.ConstantHashValue(271)
            Select Case stateC
                Case 170
                    ShiftValue = -Zeff + CritValue
                    stateC = 3
                    GoTo StepC
                Case 171
                    Zeff /= Sqrt(Abs(N1nn / Mxgr))
                    stateC = ConstantTable2.ConstantHashValue(15)
                    GoTo StepC
                Case 172
                    MeanProb = ApproximationMath.StudentTCdf(ShiftValue, ThetaN)
                    stateC = 2
                    GoTo StepC
                Case 173
                    GoTo UpperSide
            End Select
InitC:
            stateC = ConstantTable2.ConstantHashValue(7)
            GoTo StepC
UpperSide:
            PASS.PowerTrial = ConstantTable2.ConstantKeyValue(0) - MeanProb
        End If
Clamp:
        ' Every path reaches here, including the COType 0 path. BetaTrial is recomputed from the
        ' clamped PowerTrial, which replaces the BetaTrial set inside the AltHypo cases.
        If PASS.PowerTrial < ConstantTable2.ConstantKeyValue(5) Then
            PASS.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        End If
        If PASS.PowerTrial > ConstantTable2.ConstantKeyValue(0) Then
            PASS.PowerTrial = ConstantTable2.ConstantKeyValue(0)
        End If
        PASS.BetaTrial = ConstantTable2.ConstantKeyValue(0) - PASS.PowerTrial

    End Sub


    ''' <summary>
    ''' Handles a ratio by working on logs. It sets R0Val from EVal and overwrites RMean with
    ''' Log(TMean) and ThetaL with Log(R0Val). It derives Sm from COV, and also writes DF,
    ''' SigmaXbar, N1 and N2. It then follows the one-sample plan with Sm in place of S, using DFAdj
    ''' and ThetaN as N / NumNs for COType values other than 0.
    ''' </summary>
    Public Sub ComputeEquivalencePowerLogNormal(ByRef PASS As AdjustmentModels.PASSEquivRType)
        Dim ShiftValue As Double, ThetaN As Double, DFAdj As Double, MeanProb As Double, N1nn As Double
        Dim CritValue As Double, Tcalc As Double, MeanU As Double, Tc As Double, tal As Double, MeanL As Double, ThetaL As Double, Zeff As Double
        Dim altHypo As Integer
        Dim mtal As Double
        Dim coType As Integer, stateA As Integer
        Dim exactFlag As Integer
        Dim stateB As Integer

        ' R0Val is ConstantKeyValue(0) minus |EVal| when TestType and HighMeans are both 0 or both
        ' nonzero, and ConstantKeyValue(0) plus |EVal| otherwise. Because Log(R0Val) is taken
        ' later, the subtracting cases need |EVal| below ConstantKeyValue(0).
        If PASS.TestType = 0 Then
            If PASS.HighMeans = 0 Then
                PASS.R0Val = ConstantTable2.ConstantKeyValue(0) - Abs(PASS.EVal)
            Else
                PASS.R0Val = ConstantTable2.ConstantKeyValue(0) + Abs(PASS.EVal)
            End If
        Else
            If PASS.HighMeans = 0 Then
                PASS.R0Val = ConstantTable2.ConstantKeyValue(0) + Abs(PASS.EVal)
            Else
                PASS.R0Val = ConstantTable2.ConstantKeyValue(0) - Abs(PASS.EVal)
            End If
        End If

        ' A TMean not above ConstantKeyValue(5) is replaced by ConstantKeyValue(62) in the record
        ' before Log, because Math.Log returns NaN for negatives and negative infinity for zero.
        If PASS.TMean <= ConstantTable2.ConstantKeyValue(5) Then
            PASS.TMean = ConstantTable2.ConstantKeyValue(62)
        End If
        PASS.RMean = Log(PASS.TMean)
        GoTo InitA
StepA:
        ' The dispatch XORs with ConstantHashValue(218) and is seeded from
        ' SampleSizeCalculator2.SelectConstant(82). Its steps set DF, Sm = Sqrt(Log(COV squared +
        ' ConstantKeyValue(0))), SigmaXbar from Sm, N1 and N2 via SplitHalf, and ThetaL =
        ' Log(R0Val). Case -173 leaves to UseExact when COType is 0, and case -167 leaves with
        ' exactFlag 1. Sm must be set before SigmaXbar reads it.
        stateA = stateA Xor ConstantTable2.ConstantHashValue(218)
        Select Case stateA
            Case -173
                If PASS.COType = 0 Then
                    GoTo UseExact
                End If
                stateA = Support.ValueSource.SeedKey(93)
                GoTo StepA
            Case -172
                PASS.DF = PASS.N - ConstantTable2.ConstantKeyValue(8)
                stateA = -7
                GoTo StepA
            Case -171
                PASS.SigmaXbar = PASS.Sm * Sqrt(ConstantTable2.ConstantKeyValue(0) / PASS.N)
                stateA = -2
                GoTo StepA
            Case -170
                NumericHelpers.SplitHalf(PASS.N, PASS.N1, PASS.N2)
                stateA = -3
                GoTo StepA
            Case -169
                PASS.Sm = Sqrt(Log(PASS.COV * PASS.COV + ConstantTable2.ConstantKeyValue(0)))
                stateA = -1
                GoTo StepA
            Case -168
                PASS.ThetaL = Log(PASS.R0Val)
                stateA = -4
                GoTo StepA
            Case -167
                exactFlag = 1
                GoTo FlagChosen
        End Select
InitA:
        stateA = SampleSizeCalculator2.SelectConstant(82)
        GoTo StepA
UseExact:
        exactFlag = 0
FlagChosen:
        ' This mirrors the COType 0 one-sample case on the log scale. tal uses Sm *
        ' Sqrt(ConstantKeyValue(8) / N), the same expression as Tc, so when Sm and Tc are positive
        ' Tcalc reduces to the t quantile and tal holds the effect.
        If exactFlag = 0 Then
            ThetaL = PASS.ThetaL
            MeanL = PASS.RMean
            If ThetaL - MeanL = ConstantTable2.ConstantKeyValue(5) Then
                MeanL = ThetaL + ConstantTable2.ConstantKeyValue(29) * PASS.S
            End If
            If PASS.Sm > ConstantTable2.ConstantKeyValue(5) Then
                tal = (ThetaL - MeanL) / (PASS.Sm * Sqrt(ConstantTable2.ConstantKeyValue(8) / PASS.N))
            Else
                tal = (ThetaL - MeanL) / Sqrt(PASS.N) * ConstantTable2.ConstantKeyValue(10)
            End If
            Tc = PASS.Sm * Sqrt(ConstantTable2.ConstantKeyValue(8) / PASS.N)
            altHypo = PASS.AltHypo
            Select Case altHypo
                Case ConstantTable2.ConstantHashValue(1)
                    MeanU = ApproximationMath.StudentTQuantile(PASS.Alpha, PASS.DF) * Tc
                    If Tc > ConstantTable2.ConstantKeyValue(5) Then
                        Tcalc = (MeanU - (ThetaL - MeanL)) / Tc + tal
                    Else
                        Tcalc = (MeanU - (ThetaL - MeanL)) * ConstantTable2.ConstantKeyValue(19) + tal
                    End If
                    PASS.PowerTrial = ApproximationMath.NoncentralTCdf(Tcalc, PASS.DF, tal)
                    PASS.BetaTrial = ConstantTable2.ConstantKeyValue(0) - PASS.PowerTrial
                Case ConstantTable2.ConstantHashValue(2)
                    mtal = ConstantTable2.ConstantKeyValue(0) - PASS.Alpha
                    MeanU = ApproximationMath.StudentTQuantile(mtal, PASS.DF) * Tc
                    If Tc > ConstantTable2.ConstantKeyValue(5) Then
                        Tcalc = (MeanU - (ThetaL - MeanL)) / Tc + tal
                    Else
                        Tcalc = (MeanU - (ThetaL - MeanL)) * ConstantTable2.ConstantKeyValue(19) + tal
                    End If
                    PASS.BetaTrial = ApproximationMath.NoncentralTCdf(Tcalc, PASS.DF, tal)
                    PASS.PowerTrial = ConstantTable2.ConstantKeyValue(0) - PASS.BetaTrial
            End Select
        Else
            ' The same four sets appear again, with ThetaN holding N / NumNs and DFAdj the degrees
            ' of freedom. Any other COType leaves both at zero. CritValue is the t quantile at
            ' ConstantKeyValue(0) - Alpha with DFAdj.
            coType = PASS.COType
            Select Case coType - ConstantTable2.ConstantHashValue(1)
                Case 0
                    ThetaN = PASS.N / PASS.NumNs
                    DFAdj = ConstantTable2.ConstantKeyValue(50) * ThetaN - ConstantTable2.ConstantKeyValue(50)
                    N1nn = ConstantTable2.ConstantKeyValue(142)
                Case 1
                    ThetaN = PASS.N / PASS.NumNs
                    DFAdj = ConstantTable2.ConstantKeyValue(14) * ThetaN - ConstantTable2.ConstantKeyValue(154)
                    N1nn = ConstantTable2.ConstantKeyValue(321)
                Case 2
                    ThetaN = PASS.N / PASS.NumNs
                    DFAdj = ConstantTable2.ConstantKeyValue(50) * ThetaN - ConstantTable2.ConstantKeyValue(51)
                    N1nn = ConstantTable2.ConstantKeyValue(8)
                Case 3
                    ThetaN = PASS.N / PASS.NumNs
                    DFAdj = ConstantTable2.ConstantKeyValue(138) * ThetaN - ConstantTable2.ConstantKeyValue(154)
                    N1nn = ConstantTable2.ConstantKeyValue(267)
            End Select

            mtal = ConstantTable2.ConstantKeyValue(0) - PASS.Alpha
            CritValue = ApproximationMath.StudentTQuantile(mtal, DFAdj)

            ' The lower side is computed inline. The upper side uses a dispatch that XORs with
            ' ConstantHashValue(636), starts from ConstantHashValue(102), and exits through case
            ' 174 to UpperSide, where PowerTrial becomes ConstantKeyValue(0) minus the CDF.
            If PASS.HighMeans = 0 Then
                Zeff = (PASS.RMean - PASS.ThetaL) / PASS.Sm
                Zeff /= Sqrt(Abs(N1nn / ThetaN))
                ShiftValue = Zeff - CritValue
                MeanProb = ApproximationMath.StudentTCdf(ShiftValue, DFAdj)
                PASS.PowerTrial = MeanProb
            Else
                Zeff = -(PASS.RMean - PASS.ThetaL) / PASS.Sm
                GoTo InitB
StepB:
                stateB = stateB Xor ConstantTable2.ConstantHashValue(636)
                Select Case stateB
                    Case 171
                        MeanProb = ApproximationMath.StudentTCdf(ShiftValue, DFAdj)
                        stateB = 30
                        GoTo StepB
                    Case 172
                        ShiftValue = -Zeff + CritValue
                        stateB = 27
                        GoTo StepB
                    Case 173
                        Zeff /= Sqrt(Abs(N1nn / ThetaN))
                        stateB = ConstantTable2.ConstantHashValue(30)
                        GoTo StepB
                    Case 174
                        GoTo UpperSide
                End Select
InitB:
                stateB = ConstantTable2.ConstantHashValue(102)
                GoTo StepB
UpperSide:
                PASS.PowerTrial = ConstantTable2.ConstantKeyValue(0) - MeanProb
            End If
        End If
        ' This is the shared clamp and complement, so BetaTrial from the exact branch is replaced
        ' by the one derived from the clamped PowerTrial.
        If PASS.PowerTrial < ConstantTable2.ConstantKeyValue(5) Then
            PASS.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        End If
        If PASS.PowerTrial > ConstantTable2.ConstantKeyValue(0) Then
            PASS.PowerTrial = ConstantTable2.ConstantKeyValue(0)
        End If
        PASS.BetaTrial = ConstantTable2.ConstantKeyValue(0) - PASS.PowerTrial

    End Sub


    ''' <summary>
    ''' Computes AlphaAdj, DF = N - ConstantKeyValue(8), TCrit as the t quantile at AlphaAdj, and
    ''' CritDiff = TCrit * Scale, all written back through ByRef. For alternatives routed to
    ''' TwoSided, it also sets UpperLimit and LowerLimit to plus and minus TCrit * Scale, ordered so
    ''' that LowerLimit is not above UpperLimit.
    ''' </summary>
    Public Sub ComputeBoundedPowerStep(ByRef Alpha As Double, ByRef AlphaAdj As Double, ByRef N As Double, ByRef DF As Double, ByRef CritDiff As Double, ByRef LowerLimit As Double, ByRef UpperLimit As Double, ByRef Scale As Double, ByRef AltHypo As Integer)
        Dim TCrit As Double
        Dim altChoice As Integer
        Dim stepCode As Integer, stateA As Integer, stateB As Integer

        ' ConstantHashValue(1) keeps Alpha and ConstantHashValue(2) uses ConstantKeyValue(0) -
        ' Alpha. Every other AltHypo divides Alpha by ConstantKeyValue(8).
        Select Case AltHypo
            Case ConstantTable2.ConstantHashValue(1)
                AlphaAdj = Alpha
            Case ConstantTable2.ConstantHashValue(2)
                AlphaAdj = ConstantTable2.ConstantKeyValue(0) - Alpha
            Case Else
                AlphaAdj = Alpha / ConstantTable2.ConstantKeyValue(8)
        End Select
        DF = N - ConstantTable2.ConstantKeyValue(8)
        GoTo StartSteps
NextStep:
        ' Control uses two levels. Each labelled step stores a raw stepCode and returns here,
        ' where the XOR with ConstantHashValue(49) gives the code of the next step. The stateA
        ' loop (XOR with ConstantHashValue(271), seeded ConstantHashValue(88)) then routes that
        ' code through case 182 to FindCrit, CheckAlt, SetCritDiff, LoadAlt or Finished. TCrit
        ' must be set before SetCritDiff and TwoSided, and LoadAlt must run before CheckAlt,
        ' because altChoice starts at zero.
        stepCode = stepCode Xor ConstantTable2.ConstantHashValue(49)
        GoTo InitA
StepA:
        stateA = stateA Xor ConstantTable2.ConstantHashValue(271)
        Select Case stateA
            Case 182
                Select Case stepCode
                    Case -183
                        GoTo FindCrit
                    Case -182
                        GoTo CheckAlt
                    Case -181
                        GoTo SetCritDiff
                    Case -180
                        GoTo LoadAlt
                    Case -179
                        GoTo Finished
                End Select
                stateA = 24
                GoTo StepA
            Case 183
                GoTo StartSteps
            Case 184
                GoTo NextStep
        End Select
InitA:
        stateA = ConstantTable2.ConstantHashValue(88)
        GoTo StepA
StartSteps:
        stepCode = SampleSizeCalculator2.SelectConstant(71)
        stateA = 23
        GoTo StepA
FindCrit:
        TCrit = ApproximationMath.StudentTQuantile(AlphaAdj, DF)
        stepCode = -25
        GoTo NextStep
CheckAlt:
        ' The test compares altChoice - ConstantHashValue(1) with ConstantHashValue(1) as unsigned
        ' 32-bit values. A choice below ConstantHashValue(1) wraps around: one less gives
        ' 0xFFFFFFFF, so it is also sent to TwoSided.
        If ((CLng(altChoice) - ConstantTable2.ConstantHashValue(1)) And &HFFFFFFFFL) > (CLng(ConstantTable2.ConstantHashValue(1)) And &HFFFFFFFFL) Then
            GoTo TwoSided
        End If
        stepCode = -32
        GoTo NextStep
SetCritDiff:
        CritDiff = TCrit * Scale
        stepCode = -26
        GoTo NextStep
LoadAlt:
        altChoice = AltHypo
        stepCode = -31
        GoTo NextStep
Finished:
        Exit Sub
TwoSided:
        ' Both limits come from the same TCrit * Scale with opposite signs. A negative product
        ' leaves LowerLimit above UpperLimit, so the dispatch checks the order and swaps them. For
        ' example, TCrit -2 with Scale 1 gives Upper -2 and Lower 2, which become -2 and 2. This
        ' dispatch XORs with ConstantHashValue(636) and starts from ConstantHashValue(8).
        UpperLimit = TCrit * Scale
        GoTo InitB
StepB:
        stateB = stateB Xor ConstantTable2.ConstantHashValue(636)
        Select Case stateB
            Case 182
                LowerLimit = -TCrit * Scale
                stateB = 7
                GoTo StepB
            Case 183
                If Not (LowerLimit > UpperLimit) Then
                    GoTo Done
                End If
                stateB = 8
                GoTo StepB
            Case 184
                GoTo SwapLimits
        End Select
InitB:
        stateB = ConstantTable2.ConstantHashValue(8)
        GoTo StepB
SwapLimits:
        NumericHelpers.SwapDoubleRefs(LowerLimit, UpperLimit)
Done:
    End Sub


    ''' <summary>
    ''' Computes noncentral-t power for a shift from Mean to Theta. One-sided AltHypo values use
    ''' CritDiff, and any other value uses the CritLow and CritHigh pair. It writes DF, tal, Tcalc
    ''' or TLow and THigh, BetaTrial and PowerTrial back to the caller. Unlike the routines above,
    ''' it does not clamp PowerTrial.
    ''' </summary>
    Public Sub ComputeTwoBoundPower(ByRef Theta As Double, ByRef Mean As Double, ByRef DF As Double, ByRef N As Double, ByRef tal As Double, ByRef S As Double, ByRef Tcalc As Double, ByRef CritDiff As Double, ByRef CritLow As Double, ByRef CritHigh As Double, ByRef Tc As Double, ByRef BetaTrial As Double, ByRef PowerTrial As Double, ByRef TLow As Double, ByRef THigh As Double, ByRef AltHypo As Integer)
        Dim ProbHigh As Double, SValue As Double, MeanValue As Double
        Dim ProbLow As Double
        Dim ThetaValue As Double = Theta
        Dim altChoice As Integer, stateC As Integer, stateB As Integer, stateA As Integer

        GoTo InitA
StepA:
        ' The dispatch XORs with ConstantHashValue(637) and starts from ConstantHashValue(64).
        ' Case 170 copies Mean and re-enters through ResetA. It leaves to SetDF when ThetaValue -
        ' MeanValue differs from ConstantKeyValue(5), and otherwise goes to ShiftMean, which moves
        ' the mean by ConstantKeyValue(29) times S.
        stateA = stateA Xor ConstantTable2.ConstantHashValue(637)
        Select Case stateA
            Case 170
                MeanValue = Mean
                GoTo ResetA
            Case 171
                If ThetaValue - MeanValue <> ConstantTable2.ConstantKeyValue(5) Then
                    GoTo SetDF
                End If
                stateA = 20
                GoTo StepA
            Case 172
                GoTo ShiftMean
        End Select
InitA:
        stateA = ConstantTable2.ConstantHashValue(64)
        GoTo StepA
ShiftMean:
        MeanValue = ThetaValue + ConstantTable2.ConstantKeyValue(29) * S
SetDF:
        DF = N - ConstantTable2.ConstantKeyValue(8)
        GoTo InitB
StepB:
        ' The dispatch XORs with ConstantHashValue(678) and starts from ConstantHashValue(12). It
        ' copies S into SValue and sends a non-positive SValue to SmallS. Otherwise it computes
        ' tal with Sqrt(ConstantKeyValue(0) / N) as the scale factor, then leaves through case 183
        ' to ChooseAlt.
        stateB = stateB Xor ConstantTable2.ConstantHashValue(678)
        Select Case stateB
            Case 180
                If Not (SValue > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo SmallS
                End If
                stateB = 0
                GoTo StepB
            Case 181
                tal = (ThetaValue - MeanValue) / (SValue * Sqrt(ConstantTable2.ConstantKeyValue(0) / N))
                stateB = 2
                GoTo StepB
            Case 182
                SValue = S
                stateB = 1
                GoTo StepB
            Case 183
                GoTo ChooseAlt
        End Select
InitB:
        stateB = ConstantTable2.ConstantHashValue(12)
        GoTo StepB
SmallS:
        tal = (ThetaValue - MeanValue) / Sqrt(N) * ConstantTable2.ConstantKeyValue(10)
' Each of the two one-sided alternatives maps CritDiff onto the t scale with Tc, or with
' ConstantKeyValue(19) when Tc is not positive, and returns at once. Only other AltHypo values go
' on to the two-bound calculation.
ChooseAlt:
        altChoice = AltHypo
        Select Case altChoice
            Case ConstantTable2.ConstantHashValue(1)
                If Tc > ConstantTable2.ConstantKeyValue(5) Then
                    Tcalc = (CritDiff - (ThetaValue - MeanValue)) / Tc + tal
                Else
                    Tcalc = (CritDiff - (ThetaValue - MeanValue)) * ConstantTable2.ConstantKeyValue(19) + tal
                End If
                PowerTrial = ApproximationMath.NoncentralTCdf(Tcalc, DF, tal)
                BetaTrial = ConstantTable2.ConstantKeyValue(0) - PowerTrial
                Exit Sub
            Case ConstantTable2.ConstantHashValue(2)
                If Tc > ConstantTable2.ConstantKeyValue(5) Then
                    Tcalc = (CritDiff - (ThetaValue - MeanValue)) / Tc + tal
                Else
                    Tcalc = (CritDiff - (ThetaValue - MeanValue)) * ConstantTable2.ConstantKeyValue(19) + tal
                End If
                BetaTrial = ApproximationMath.NoncentralTCdf(Tcalc, DF, tal)
                PowerTrial = ConstantTable2.ConstantKeyValue(0) - BetaTrial
                Exit Sub
        End Select
        ' Each critical bound is mapped exactly as CritDiff is, and the results are swapped when
        ' needed so that TLow is not above THigh. BetaTrial is then CDF(THigh) - CDF(TLow), the
        ' probability between the bounds, and PowerTrial is its complement. For example, CDFs of
        ' 0.9 and 0.1 give BetaTrial 0.8.
        If Tc > ConstantTable2.ConstantKeyValue(5) Then
            THigh = (CritHigh - (ThetaValue - MeanValue)) / Tc + tal
            TLow = (CritLow - (ThetaValue - MeanValue)) / Tc + tal
        Else
            THigh = (CritHigh - (ThetaValue - MeanValue)) * ConstantTable2.ConstantKeyValue(19) + tal
            TLow = (CritLow - (ThetaValue - MeanValue)) * ConstantTable2.ConstantKeyValue(19) + tal
        End If
        If THigh < TLow Then
            NumericHelpers.SwapDoubleRefs(THigh, TLow)
        End If
        ProbLow = ApproximationMath.NoncentralTCdf(TLow, DF, tal)
        GoTo InitC
StepC:
        ' The dispatch XORs with ConstantHashValue(681) and is seeded from
        ' ShapeFrm2.ComputeSelectorCode(122). Case -174 re-seeds it through ResetC from
        ' ComputeSelectorCode(118). ProbHigh must exist before BetaTrial, and BetaTrial before
        ' PowerTrial. The routine returns through case -173.
        stateC = stateC Xor ConstantTable2.ConstantHashValue(681)
        Select Case stateC
            Case -176
                ProbHigh = ApproximationMath.NoncentralTCdf(THigh, DF, tal)
                stateC = -28
                GoTo StepC
            Case -175
                PowerTrial = ConstantTable2.ConstantKeyValue(0) - BetaTrial
                stateC = -27
                GoTo StepC
            Case -174
                BetaTrial = ProbHigh - ProbLow
                GoTo ResetC
            Case -173
                Exit Sub
        End Select
InitC:
        stateC = PASS_2025.ShapeFrm2.ComputeSelectorCode(122)
        GoTo StepC
ResetA:
        stateA = 19
        GoTo StepA
ResetC:
        stateC = PASS_2025.ShapeFrm2.ComputeSelectorCode(118)
        GoTo StepC
    End Sub


    ''' <summary>
    ''' Sets the critical counts R01 and R02 from quantiles of the count distribution under P01 and
    ''' P02, using RInfo.PopN. It keeps R01 no larger than N and R02 no smaller than
    ''' ConstantKeyValue(5), derives the attained ActAlpha and copies it into
    ''' T(ConstantHashValue(0)), and then sets ZCrit for each test from ConstantHashValue(1) to
    ''' NumTests.
    ''' </summary>
    Public Sub ComputeProp1ZCriticals(ByRef PASSProp1a As PowerTypes.PASSProp1aType, ByRef RInfo As PowerTypes.PassProp1Type)
        Dim AlphaHigh As Double, R01Saved As Double, ZCrit1L As Double, ZcritL As Double
        Dim AlphaLow As Double, OneMinusAlpha As Double, AlphaUpper As Double
        Dim TestToDo As Integer
        Dim ZcritU As Double
        Dim lastTest As Integer
        Dim stateA As Integer, stateB As Integer, stateC As Integer

        PASSProp1a.ActAlpha = ConstantTable2.ConstantKeyValue(5)
        ' When either P01 or P02 is not above ConstantKeyValue(5), this block is skipped. ActAlpha
        ' stays at ConstantKeyValue(5), and the loop below stores the zero initial values of
        ' ZCrit1L and ZcritL as every ZCrit.
        If PASSProp1a.P01 > ConstantTable2.ConstantKeyValue(5) And PASSProp1a.P02 > ConstantTable2.ConstantKeyValue(5) Then
            OneMinusAlpha = ConstantTable2.ConstantKeyValue(0) - PASSProp1a.Alpha
            GoTo InitA
StepA:
            ' The dispatch XORs with ConstantHashValue(52) and starts from ConstantHashValue(8).
            ' It takes the quantile at OneMinusAlpha as R01, adds ConstantKeyValue(0), records
            ' R01Saved, and caps R01 at N. AlphaLow is computed later from R01Saved, not from the
            ' capped R01.
            stateA = stateA Xor ConstantTable2.ConstantHashValue(52)
            Select Case stateA
                Case 170
                    PASSProp1a.R01 = PASSProp1a.R01 + ConstantTable2.ConstantKeyValue(0)
                    stateA = 0
                    GoTo StepA
                Case 171
                    PASSProp1a.R01 = CDbl(Interpolation.BinomialOrHypergeometricQuantile(OneMinusAlpha, PASSProp1a.N, PASSProp1a.P01, RInfo.PopN))
                    stateA = 1
                    GoTo StepA
                Case 172
                    R01Saved = PASSProp1a.R01
                    stateA = ConstantTable2.ConstantHashValue(6)
                    GoTo StepA
                Case 173
                    If Not (PASSProp1a.R01 > PASSProp1a.N) Then
                        GoTo R01Ready
                    End If
                    stateA = 3
                    GoTo StepA
                Case 174
                    GoTo CapR01
            End Select
InitA:
            stateA = ConstantTable2.ConstantHashValue(8)
            GoTo StepA
CapR01:
            PASSProp1a.R01 = PASSProp1a.N
R01Ready:
            ' ConstantKeyValue(0) minus OneMinusAlpha gives back Alpha, which is the probability
            ' used for the R02 quantile under P02.
            AlphaUpper = ConstantTable2.ConstantKeyValue(0) - OneMinusAlpha
            GoTo InitB
StepB:
            ' The dispatch XORs with ConstantHashValue(636) and is seeded from
            ' SampleSizeCalculator2.SelectConstant(78). It sets R02 from the quantile, subtracts
            ' ConstantKeyValue(0), and falls to FloorR02 when the result drops below
            ' ConstantKeyValue(5).
            stateB = stateB Xor ConstantTable2.ConstantHashValue(636)
            Select Case stateB
                Case -184
                    If Not (PASSProp1a.R02 < ConstantTable2.ConstantKeyValue(5)) Then
                        GoTo R02Ready
                    End If
                    stateB = -5
                    GoTo StepB
                Case -183
                    PASSProp1a.R02 = CDbl(Interpolation.BinomialOrHypergeometricQuantile(AlphaUpper, PASSProp1a.N, PASSProp1a.P02, RInfo.PopN))
                    stateB = -6
                    GoTo StepB
                Case -182
                    PASSProp1a.R02 = PASSProp1a.R02 - ConstantTable2.ConstantKeyValue(0)
                    stateB = -8
                    GoTo StepB
                Case -181
                    GoTo FloorR02
            End Select
InitB:
            stateB = SampleSizeCalculator2.SelectConstant(78)
            GoTo StepB
FloorR02:
            PASSProp1a.R02 = ConstantTable2.ConstantKeyValue(5)
R02Ready:
            ' AlphaLow is the upper-tail probability beyond R01Saved under P01, and AlphaHigh,
            ' computed in the dispatch, is the CDF at R02 under P02. When R01 is not above R02,
            ' ActAlpha is the larger of the two. Otherwise NoAlpha sets it to ConstantKeyValue(5).
            ' This dispatch XORs with ConstantHashValue(637), starts from ConstantHashValue(18),
            ' and exits through case 185.
            AlphaLow = ConstantTable2.ConstantKeyValue(0) - Interpolation.BinomialOrHypergeometricCdf(R01Saved, PASSProp1a.N, PASSProp1a.P01, RInfo.PopN)
            GoTo InitC
StepC:
            stateC = stateC Xor ConstantTable2.ConstantHashValue(637)
            Select Case stateC
                Case 182
                    AlphaHigh = Interpolation.BinomialOrHypergeometricCdf(PASSProp1a.R02, PASSProp1a.N, PASSProp1a.P02, RInfo.PopN)
                    stateC = 15
                    GoTo StepC
                Case 183
                    If Not (PASSProp1a.R01 <= PASSProp1a.R02) Then
                        GoTo NoAlpha
                    End If
                    stateC = 0
                    GoTo StepC
                Case 184
                    PASSProp1a.ActAlpha = NumericHelpers.MaxDouble(AlphaLow, AlphaHigh)
                    stateC = ConstantTable2.ConstantHashValue(1)
                    GoTo StepC
                Case 185
                    GoTo AlphaReady
            End Select
InitC:
            stateC = ConstantTable2.ConstantHashValue(18)
            GoTo StepC
NoAlpha:
            PASSProp1a.ActAlpha = ConstantTable2.ConstantKeyValue(5)
AlphaReady:
            PASSProp1a.T(ConstantTable2.ConstantHashValue(0)).ActAlpha = PASSProp1a.ActAlpha
            ' ZCrit1L is the absolute normal quantile at OneMinusAlpha. ZcritL is the absolute t
            ' quantile at the same level, with N - ConstantKeyValue(0) degrees of freedom when N
            ' is at least ConstantKeyValue(8) and ConstantKeyValue(0) degrees of freedom
            ' otherwise.
            ZCrit1L = Abs(ApproximationMath.StandardNormalQuantile(OneMinusAlpha))
            If PASSProp1a.N >= ConstantTable2.ConstantKeyValue(8) Then
                ZcritU = PASSProp1a.N - ConstantTable2.ConstantKeyValue(0)
                ZcritL = Abs(ApproximationMath.StudentTQuantile(OneMinusAlpha, ZcritU))
            Else
                ZcritU = ConstantTable2.ConstantKeyValue(0)
                ZcritL = Abs(ApproximationMath.StudentTQuantile(OneMinusAlpha, ZcritU))
            End If
        End If
        lastTest = PASSProp1a.NumTests
        TestToDo = ConstantTable2.ConstantHashValue(1)
        Do While TestToDo <= lastTest
            ' Only a test whose unsigned offset from ConstantHashValue(1) exceeds
            ' ConstantHashValue(12), and which also equals ConstantHashValue(15), gets ZcritL.
            ' Every other test, including the first (offset 0), gets ZCrit1L.
            If ((CLng(TestToDo) - ConstantTable2.ConstantHashValue(1)) And &HFFFFFFFFL) > (CLng(ConstantTable2.ConstantHashValue(12)) And &HFFFFFFFFL) Then
                If TestToDo = ConstantTable2.ConstantHashValue(15) Then
                    PASSProp1a.T(TestToDo).ZCrit = ZcritL
                Else
                    PASSProp1a.T(TestToDo).ZCrit = ZCrit1L
                End If
            Else
                PASSProp1a.T(TestToDo).ZCrit = ZCrit1L
            End If
            TestToDo = TestToDo + ConstantTable2.ConstantHashValue(1)
        Loop

    End Sub


    ''' <summary>
    ''' Chooses between a normal approximation for every test index from ConstantHashValue(0) to
    ''' NumTests, and an exact path. The exact path puts the probability under P1 between R01 -
    ''' ConstantKeyValue(0) and R02 into slot ConstantHashValue(0), and can also enumerate every
    ''' count from 0 to N to add up each test's power and attained alpha. It reads R01, R02 and
    ''' ZCrit from ComputeProp1ZCriticals, and copies the chosen test's results into the record.
    ''' </summary>
    Public Sub ComputeProp1TestPowers(ByRef PASSProp1a As PowerTypes.PASSProp1aType, ByRef RInfo As PowerTypes.PassProp1Type)
        Dim Delta1 As Double, Delta2 As Double, SideWeight As Double, ZNU As Double, ZNUL As Double, OneL As Double
        Dim iter As Integer
        Dim LogProbP01 As Double, LogQ02 As Double, LogQ1 As Double, LogP01 As Double, LogQ01 As Double, LogProbP1 As Double, LogProbP02 As Double, LogOddsP01 As Double, LogOddsP1 As Double, LogOddsP02 As Double, ProbP02 As Double, ProbP01 As Double
        Dim numTests As Integer, innerTests As Integer
        Dim AlphaValue As Double, ZAlpha As Double, ZCrit1U As Double, ZCrit2U As Double
        Dim lastTest As Integer, TestToDo As Integer
        Dim ZArg As Double
        Dim R01Low As Double, ProbHigh As Double, ProbLow As Double
        Dim rejectLow As Integer, rejectHigh As Integer
        Dim NInt As Integer
        Dim whichFlag As Integer
        Dim TrueSum As Integer
        Dim NLog() As Double
        Dim LogP1 As Double, LogP02 As Double
        Dim ProbP1 As Double, LogChoose As Double
        Dim lastLog As Integer, lastSum As Integer, lastFinal As Integer
        Dim stateB As Integer, stateA As Integer

        ' The approximation runs either on request or when N exceeds MaxNExactPower.
        ' ApproxUsedForExact is flagged only in the second case.
        If RInfo.CalcApproxPower = ConstantTable2.ConstantHashValue(1) Or PASSProp1a.N > RInfo.MaxNExactPower Then
            If PASSProp1a.N > RInfo.MaxNExactPower Then
                RInfo.ApproxUsedForExact = ConstantTable2.ConstantHashValue(1)
            End If

            '
            ' Do approximate method here.
            '
            AlphaValue = PASSProp1a.Alpha
            ZAlpha = ApproximationMath.StandardNormalQuantile(AlphaValue)
            ZAlpha = Abs(ZAlpha)
            ' Both margins are ConstantKeyValue(11) / Sqrt(N), and each is set to
            ' ConstantKeyValue(5) when P1 is closer than that margin to the matching bound. For
            ' example, N 100 makes the margin ConstantKeyValue(11) / 10.
            ZCrit1U = ConstantTable2.ConstantKeyValue(11) / Sqrt(PASSProp1a.N)
            ZCrit2U = ConstantTable2.ConstantKeyValue(11) / Sqrt(PASSProp1a.N)
            If Abs(PASSProp1a.P1 - PASSProp1a.P01) < Abs(ZCrit1U) Then
                ZCrit1U = ConstantTable2.ConstantKeyValue(5)
            End If
            If Abs(PASSProp1a.P1 - PASSProp1a.P02) < Abs(ZCrit2U) Then
                ZCrit2U = ConstantTable2.ConstantKeyValue(5)
            End If

            lastTest = PASSProp1a.NumTests
            ' Only indexes 0 to 4 have a Case. A higher index reuses the Delta, spread and
            ' SideWeight values left from the previous pass. Each test starts with Beta
            ' ConstantKeyValue(5) and ActAlpha ConstantKeyValue(9).
            TestToDo = ConstantTable2.ConstantHashValue(0)
            Do While TestToDo <= lastTest
                With PASSProp1a.T(TestToDo)
                    .Beta = ConstantTable2.ConstantKeyValue(5)
                    .ActAlpha = ConstantTable2.ConstantKeyValue(9)
                End With
                Select Case TestToDo
                    Case 0
                        Delta1 = PASSProp1a.P02 - PASSProp1a.P1
                        Delta2 = PASSProp1a.P01 - PASSProp1a.P1
                        ZNUL = Sqrt(PASSProp1a.P01 * (ConstantTable2.ConstantKeyValue(0) - PASSProp1a.P01))
                        ZNU = Sqrt(PASSProp1a.P02 * (ConstantTable2.ConstantKeyValue(0) - PASSProp1a.P02))
                        OneL = Sqrt(PASSProp1a.P1 * (ConstantTable2.ConstantKeyValue(0) - PASSProp1a.P1))
                        SideWeight = ConstantTable2.ConstantKeyValue(5)
                    Case 1
                        Delta1 = PASSProp1a.P02 - PASSProp1a.P1
                        Delta2 = PASSProp1a.P01 - PASSProp1a.P1
                        ZNUL = Sqrt(PASSProp1a.P01 * (ConstantTable2.ConstantKeyValue(0) - PASSProp1a.P01))
                        ZNU = Sqrt(PASSProp1a.P02 * (ConstantTable2.ConstantKeyValue(0) - PASSProp1a.P02))
                        OneL = Sqrt(PASSProp1a.P1 * (ConstantTable2.ConstantKeyValue(0) - PASSProp1a.P1))
                        SideWeight = ConstantTable2.ConstantKeyValue(5)
                    Case 2
                        Delta1 = PASSProp1a.P02 - PASSProp1a.P1
                        Delta2 = PASSProp1a.P01 - PASSProp1a.P1
                        ZNUL = Sqrt(PASSProp1a.P01 * (ConstantTable2.ConstantKeyValue(0) - PASSProp1a.P01))
                        ZNU = Sqrt(PASSProp1a.P02 * (ConstantTable2.ConstantKeyValue(0) - PASSProp1a.P02))
                        OneL = Sqrt(PASSProp1a.P1 * (ConstantTable2.ConstantKeyValue(0) - PASSProp1a.P1))
                        SideWeight = ConstantTable2.ConstantKeyValue(0)
                    Case 3
                        Delta1 = PASSProp1a.P02 - PASSProp1a.P1
                        Delta2 = PASSProp1a.P01 - PASSProp1a.P1
                        OneL = Sqrt(PASSProp1a.P1 * (ConstantTable2.ConstantKeyValue(0) - PASSProp1a.P1))
                        ZNUL = OneL
                        ZNU = OneL
                        SideWeight = ConstantTable2.ConstantKeyValue(5)
                    Case 4
                        Delta1 = PASSProp1a.P02 - PASSProp1a.P1
                        Delta2 = PASSProp1a.P01 - PASSProp1a.P1
                        OneL = Sqrt(PASSProp1a.P1 * (ConstantTable2.ConstantKeyValue(0) - PASSProp1a.P1))
                        ZNUL = OneL
                        ZNU = OneL
                        SideWeight = ConstantTable2.ConstantKeyValue(0)
                End Select
                With PASSProp1a.T(TestToDo)
                    ' Power is the normal CDF at the upper argument minus the CDF at the lower
                    ' one. Tests 3 and 4 use P1's spread for all three spreads, and tests 2 and 4
                    ' add the margins through SideWeight. For example, N 100, Delta1 0.1, Delta2
                    ' -0.1, ZAlpha 1.645, both null spreads 0.49, OneL 0.5 and no margin give
                    ' arguments of 0.388 and -0.388, so Power is about 0.651 - 0.349 = 0.302.
                    ZArg = (Sqrt(PASSProp1a.N) * Delta1 - SideWeight * ZCrit2U - ZAlpha * ZNU) / OneL
                    Dim PowerUpper As Double = ApproximationMath.StandardNormalCdf(ZArg)
                    ZArg = (Sqrt(PASSProp1a.N) * Delta2 + SideWeight * ZCrit1U + ZAlpha * ZNUL) / OneL
                    .Power = PowerUpper - ApproximationMath.StandardNormalCdf(ZArg)
                End With
                If PASSProp1a.T(TestToDo).Power < ConstantTable2.ConstantKeyValue(5) Then
                    PASSProp1a.T(TestToDo).Power = ConstantTable2.ConstantKeyValue(5)
                End If
                If PASSProp1a.T(TestToDo).Power > ConstantTable2.ConstantKeyValue(0) Then
                    PASSProp1a.T(TestToDo).Power = ConstantTable2.ConstantKeyValue(0)
                End If
                PASSProp1a.T(TestToDo).Beta = ConstantTable2.ConstantKeyValue(0) - PASSProp1a.T(TestToDo).Power
                TestToDo = TestToDo + ConstantTable2.ConstantHashValue(1)
            Loop
            ' Only the chosen test's Beta and Power reach the record here. PASSProp1a.ActAlpha is
            ' left as it was.
            With PASSProp1a.T(RInfo.WhichTest)
                PASSProp1a.BetaTrial = .Beta
                PASSProp1a.PowerTrial = .Power
            End With
            Exit Sub
        End If

        ' The acceptance interval runs from R01 - ConstantKeyValue(0), floored at
        ' ConstantKeyValue(5), up to R02. An empty interval gives power ConstantKeyValue(5). A
        ' negative CDF difference sets both outputs to ConstantKeyValue(9) instead of clamping.
        R01Low = PASSProp1a.R01 - ConstantTable2.ConstantKeyValue(0)
        If R01Low < ConstantTable2.ConstantKeyValue(5) Then
            R01Low = ConstantTable2.ConstantKeyValue(5)
        End If
        If R01Low > PASSProp1a.R02 Then
            PASSProp1a.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            PASSProp1a.BetaTrial = ConstantTable2.ConstantKeyValue(0)
        Else
            ProbLow = Interpolation.BinomialOrHypergeometricCdf(R01Low, PASSProp1a.N, PASSProp1a.P1, RInfo.PopN)
            ProbHigh = Interpolation.BinomialOrHypergeometricCdf(PASSProp1a.R02, PASSProp1a.N, PASSProp1a.P1, RInfo.PopN)
            PASSProp1a.PowerTrial = ProbHigh - ProbLow
            If PASSProp1a.PowerTrial < ConstantTable2.ConstantKeyValue(5) Then
                PASSProp1a.PowerTrial = ConstantTable2.ConstantKeyValue(9)
                PASSProp1a.BetaTrial = ConstantTable2.ConstantKeyValue(9)
            Else
                PASSProp1a.BetaTrial = ConstantTable2.ConstantKeyValue(0) - PASSProp1a.PowerTrial
            End If
        End If

        PASSProp1a.T(ConstantTable2.ConstantHashValue(0)).Beta = PASSProp1a.BetaTrial
        PASSProp1a.T(ConstantTable2.ConstantHashValue(0)).Power = PASSProp1a.PowerTrial
        NInt = CInt(PASSProp1a.N)

        ' whichFlag first becomes 1 when WhichTest, read unsigned, exceeds ConstantHashValue(0).
        ' It then becomes -1 when that 1 exceeds ConstantHashValue(0), and 0 otherwise. A -1 has
        ' every bit set, so OR-ing it with ComputeAllTests gives -1 whatever ComputeAllTests
        ' holds.
        whichFlag = If((CLng(RInfo.WhichTest) And &HFFFFFFFFL) > (CLng(ConstantTable2.ConstantHashValue(0)) And &HFFFFFFFFL), 1, 0)
        whichFlag = If(CLng(whichFlag) > (CLng(ConstantTable2.ConstantHashValue(0)) And &HFFFFFFFFL), -1, 0)
        ' The exact per-test enumeration runs only when ComputeAllTests Or whichFlag, read
        ' unsigned, exceeds ConstantHashValue(0). Otherwise only the interval result
        ' stored in slot ConstantHashValue(0) is available.
        If (CLng(RInfo.ComputeAllTests Or whichFlag) And &HFFFFFFFFL) > (CLng(ConstantTable2.ConstantHashValue(0)) And &HFFFFFFFFL) Then
            '
            ' Compute the exact power
            '
            LogP1 = Log(PASSProp1a.P1)
            GoTo InitA
StepA:
            ' The dispatch XORs with ConstantHashValue(208) and starts from ConstantHashValue(7).
            ' It takes the logs of P01, P02 and the ConstantKeyValue(0) complements, forms the
            ' three log-odds, and sets each starting log probability to NInt times its complement
            ' log. LogP01 (case 183) must precede case 182, which reads it. A P at either end of
            ' its range makes these logs infinite.
            stateA = stateA Xor ConstantTable2.ConstantHashValue(208)
            Select Case stateA
                Case 180
                    LogProbP01 = LogQ01 * NInt
                    stateA = 10
                    GoTo StepA
                Case 181
                    numTests = PASSProp1a.NumTests
                    stateA = ConstantTable2.ConstantHashValue(25)
                    GoTo StepA
                Case 182
                    LogP02 = Log(PASSProp1a.P02)
                    LogQ1 = Log(ConstantTable2.ConstantKeyValue(0) - PASSProp1a.P1)
                    LogQ01 = Log(ConstantTable2.ConstantKeyValue(0) - PASSProp1a.P01)
                    LogQ02 = Log(ConstantTable2.ConstantKeyValue(0) - PASSProp1a.P02)
                    LogOddsP1 = LogP1 - LogQ1
                    LogOddsP01 = LogP01 - LogQ01
                    LogOddsP02 = LogP02 - LogQ02
                    stateA = 11
                    GoTo StepA
                Case 183
                    LogP01 = Log(PASSProp1a.P01)
                    stateA = 5
                    GoTo StepA
                Case 184
                    LogProbP1 = LogQ1 * NInt
                    stateA = 7
                    GoTo StepA
                Case 185
                    LogProbP02 = LogQ02 * NInt
                    stateA = 6
                    GoTo StepA
                Case 186
                    iter = ConstantTable2.ConstantHashValue(1)
                    stateA = 8
                    GoTo StepA
                Case 187
                    GoTo ResetTests
            End Select
InitA:
            stateA = ConstantTable2.ConstantHashValue(7)
            GoTo StepA
ResetTests:
            ' Slots from ConstantHashValue(1) to NumTests are reset because the enumeration only
            ' adds to them. Slot ConstantHashValue(0) keeps the interval result stored above.
            Do While iter <= numTests
                With PASSProp1a.T(iter)
                    .Power = ConstantTable2.ConstantKeyValue(5)
                    .Beta = ConstantTable2.ConstantKeyValue(5)
                    .ActAlpha = ConstantTable2.ConstantKeyValue(5)
                    .ActAlphaL = ConstantTable2.ConstantKeyValue(5)
                    .ActAlphaU = ConstantTable2.ConstantKeyValue(5)
                End With
                iter = iter + ConstantTable2.ConstantHashValue(1)
            Loop

            ' NLog has NInt + ConstantHashValue(1) elements, and holds Log(k) for each k from
            ' ConstantHashValue(1) to NInt so the count loop never calls Log again.
            NLog = New Double(NInt + ConstantTable2.ConstantHashValue(1) - 1) {}
            lastLog = NInt
            TrueSum = ConstantTable2.ConstantHashValue(1)
            Do While TrueSum <= lastLog
                NLog(TrueSum) = Log(CDbl(TrueSum))
                TrueSum = TrueSum + ConstantTable2.ConstantHashValue(1)
            Loop

            lastSum = NInt
            TrueSum = ConstantTable2.ConstantHashValue(0)
            ' Each count after the first adds its log-odds and a difference of two stored logs to
            ' the running log probability, so every term is updated from the one before, and only
            ' the Exp calls, not the log table, are repeated per count.
            Do While TrueSum <= lastSum
                If TrueSum > ConstantTable2.ConstantHashValue(0) Then
                    LogChoose = NLog(NInt - TrueSum + ConstantTable2.ConstantHashValue(1)) - NLog(TrueSum)
                    LogProbP1 = LogProbP1 + LogOddsP1 + LogChoose
                    LogProbP01 = LogProbP01 + LogOddsP01 + LogChoose
                    LogProbP02 = LogProbP02 + LogOddsP02 + LogChoose
                End If
                ProbP1 = Exp(LogProbP1)
                GoTo InitB
StepB:
                ' The dispatch XORs with ConstantHashValue(681) and is seeded from
                ' SampleSizeCalculator2.SelectConstant(71). It exponentiates the three running log
                ' probabilities and calls ComputeStandardErrors once with P01, filling the ZCalcL
                ' of four tests, and once with P02, filling their ZCalcU. It then sets innerTests
                ' and resets iter, and leaves through case -168.
                stateB = stateB Xor ConstantTable2.ConstantHashValue(681)
                Select Case stateB
                    Case -174
                        ZArg = ConstantTable2.ConstantKeyValue(5)
                        PowerCalculator10.ComputeStandardErrors(TrueSum, PASSProp1a.P02, PASSProp1a.N, PASSProp1a.T(ConstantTable2.ConstantHashValue(1)).ZCalcU, PASSProp1a.T(ConstantTable2.ConstantHashValue(2)).ZCalcU, PASSProp1a.T(ConstantTable2.ConstantHashValue(12)).ZCalcU, PASSProp1a.T(ConstantTable2.ConstantHashValue(7)).ZCalcU, ZArg)
                        stateB = -31
                        GoTo StepB
                    Case -173
                        iter = ConstantTable2.ConstantHashValue(1)
                        stateB = -18
                        GoTo StepB
                    Case -172
                        ProbP01 = Exp(LogProbP01)
                        stateB = -29
                        GoTo StepB
                    Case -171
                        ProbP02 = Exp(LogProbP02)
                        stateB = -32
                        GoTo StepB
                    Case -170
                        ZArg = ConstantTable2.ConstantKeyValue(5)
                        PowerCalculator10.ComputeStandardErrors(TrueSum, PASSProp1a.P01, PASSProp1a.N, PASSProp1a.T(ConstantTable2.ConstantHashValue(1)).ZCalcL, PASSProp1a.T(ConstantTable2.ConstantHashValue(2)).ZCalcL, PASSProp1a.T(ConstantTable2.ConstantHashValue(12)).ZCalcL, PASSProp1a.T(ConstantTable2.ConstantHashValue(7)).ZCalcL, ZArg)
                        stateB = SampleSizeCalculator2.SelectConstant(73)
                        GoTo StepB
                    Case -169
                        innerTests = PASSProp1a.NumTests
                        stateB = -27
                        GoTo StepB
                    Case -168
                        GoTo CheckTests
                End Select
InitB:
                stateB = SampleSizeCalculator2.SelectConstant(71)
                GoTo StepB
CheckTests:
                ' For each test, a count with ZCalcL at or above ZCrit adds its P01 probability to
                ' ActAlphaL, and one with ZCalcU at or below -ZCrit adds its P02 probability to
                ' ActAlphaU. Only counts meeting both conditions add their P1 probability to
                ' Power. Tests not filled by ComputeStandardErrors keep whatever ZCalc values they
                ' already held.
                Do While iter <= innerTests
                    With PASSProp1a.T(iter)
                        rejectLow = ConstantTable2.ConstantHashValue(0)
                        rejectHigh = ConstantTable2.ConstantHashValue(0)
                        If .ZCalcL >= .ZCrit Then
                            rejectLow = ConstantTable2.ConstantHashValue(1)
                            .ActAlphaL = .ActAlphaL + ProbP01
                        End If
                        If .ZCalcU <= -.ZCrit Then
                            rejectHigh = ConstantTable2.ConstantHashValue(1)
                            .ActAlphaU = .ActAlphaU + ProbP02
                        End If
                        If rejectLow = ConstantTable2.ConstantHashValue(1) And rejectHigh = ConstantTable2.ConstantHashValue(1) Then
                            .Power = .Power + ProbP1
                        End If
                    End With
                    iter = iter + ConstantTable2.ConstantHashValue(1)
                Loop
                TrueSum = TrueSum + ConstantTable2.ConstantHashValue(1)
            Loop

            lastFinal = PASSProp1a.NumTests
            iter = ConstantTable2.ConstantHashValue(1)
            ' Beta is set to ConstantKeyValue(0) - Power right after the cap on Beta, so the cap
            ' has no lasting effect. ActAlpha is the larger of the two one-sided attained sizes.
            Do While iter <= lastFinal
                With PASSProp1a.T(iter)
                    If .Beta > ConstantTable2.ConstantKeyValue(0) Then
                        .Beta = ConstantTable2.ConstantKeyValue(0)
                    End If
                    .Beta = ConstantTable2.ConstantKeyValue(0) - .Power
                    .ActAlpha = NumericHelpers.MaxDouble(.ActAlphaL, .ActAlphaU)
                End With
                iter = iter + ConstantTable2.ConstantHashValue(1)
            Loop
        End If

        ' ActAlpha is copied along with Beta and Power. When the enumeration was skipped, it is
        ' whatever T(WhichTest).ActAlpha already held.
        With PASSProp1a.T(RInfo.WhichTest)
            PASSProp1a.BetaTrial = .Beta
            PASSProp1a.PowerTrial = .Power
            PASSProp1a.ActAlpha = .ActAlpha
        End With
    End Sub

End Module
