' Reads one column of a design table into an AnderGillDType record, computes an approximate power
' for comparing Theta0 and Theta1 on the log scale, and searches for the group sizes that reach a
' target power. LoadDesignRow fills the inputs and derives T, N, P1 and P0. calcsize turns the
' record's sizes and parameters into PowerTrial, using normal quantiles and a variance built from
' power-law or gamma-based terms. powerfinder (over N1) and dump (over N2) call calcsize again and
' again on a deep copy, first growing a size geometrically and then bisecting, and finally write
' the chosen size and BetaTrial back to the caller's record. Each routine moves through integer
' step codes that are Xor-ed with table values and routed by Select Case, so the order of steps
' comes from those values rather than from line order.
Imports System.Math

Module SampleSizeMath

    ''' <summary>
    ''' Field positions with explicit values; 14, 15, 20, 22 and 23 are skipped, so a member's value
    ''' can't be found by counting its place in the list.
    ''' </summary>
    Private Enum DesignField
        Unset = 0
        Power = 1
        Alpha = 2
        Sigma = 3
        Lambda = 4
        Kappa = 5
        Omega = 6
        Zeta = 7
        K = 8
        Rho = 9
        Tau = 10
        Eta = 11
        Xi = 12
        Chi = 13
        Nu = 16
        Mu = 17
        Pi = 18
        T = 19
        Gamma = 21
        H0 = 24
        H1 = 25
        N = 26
        N1 = 27
        Epsilon = 28
        R = 29
        Psi2 = 30
    End Enum

    ''' <summary>
    ''' Reads column AnalysisRowNum of data (the row number is the second index), taking each field
    ''' from the first-index position returned by ConstantHashValue. Then it derives T, N1, N2, N,
    ''' P1 and P0 and sets Old1 and Old2. Because aa is ByRef, the caller's record is changed in
    ''' place.
    ''' </summary>
    Private Sub LoadDesignRow(ByVal AnalysisRowNum As Integer, ByRef aa As PowerTypes.AnderGillDType, ByRef data(,) As Double)
        Dim Scope As Integer
        Dim ynchk As Integer
        Dim CurStep As Integer
        Dim itest As Integer
        Dim tailStep As Integer
        Dim countq As Integer

        With aa
            ' Finish is reset at entry, before any step code is dispatched.
            .Finish = ConstantTable2.ConstantHashValue(0)
        End With
        GoTo StartRow
NextStep:
        ' Each block stores a code in CurStep before jumping here. The Xor with
        ' ConstantHashValue(338) turns that code into the Case label of the next block, so codes
        ' such as 17 or 239 are never matched directly.
        CurStep = CurStep Xor ConstantTable2.ConstantHashValue(338)
        GoTo ResetTest
DispatchTest:
        ' itest picks one of three paths: run the CurStep dispatch, restart at StartRow, or return
        ' to NextStep. A value matching none of these falls through into ResetTest.
        itest = itest Xor ConstantTable2.ConstantHashValue(328)
        Select Case itest
            Case -118
                Select Case CurStep
                    Case 119
                        GoTo ReadUseR
                    Case 120
                        GoTo SumT
                    Case 121
                        GoTo ReadPhi1
                    Case 122
                        GoTo ReadPsi
                    Case 123
                        GoTo ReadDelta
                    Case 124
                        GoTo ResetIter
                    Case 125
                        GoTo ReadAlpha
                    Case 126
                        GoTo ReadPower
                    Case 127
                        GoTo SplitSizes
                    Case 128
                        GoTo ReadTheta1
                    Case 129
                        GoTo ReadTheta0
                    Case 130
                        GoTo ReadTa
                    Case 131
                        GoTo ReadK
                    Case 132
                        GoTo ReadPhi2
                    Case 133
                        GoTo ReadTf
                    Case 134
                        GoTo SumSizes
                End Select
                ' A CurStep value that matches no label goes to RetryTest, which sets itest to -15
                ' and dispatches again.
                GoTo RetryTest
            Case -117
                GoTo StartRow
            Case -116
                GoTo NextStep
        End Select
ResetTest:
        ' itest is rebuilt from ComputeSelectorCode on every pass, so each NextStep leads back
        ' into the CurStep dispatch.
        itest = PASS_2025.ShapeFrm2.ComputeSelectorCode(106)
        GoTo DispatchTest
StartRow:
        CurStep = ConstantTable2.ConstantHashValue(64)
        itest = -10
        GoTo DispatchTest
ReadUseR:
        ' Scope keeps UseR so that SplitSizes can choose how N1 and N2 are derived from the row.
        Scope = aa.UseR
        CurStep = 17
        GoTo NextStep
SumT:
        ' T is only meaningful if ReadTa and ReadTf have run before this block. calcsize later
        ' raises T, Ta and Tf to powers and feeds them to gamma terms.
        aa.T = aa.Ta + aa.Tf
        CurStep = 239
        GoTo NextStep
ReadPhi1:
        aa.Phi1 = data(ConstantTable2.ConstantHashValue(4), AnalysisRowNum)
        CurStep = 234
        GoTo NextStep
ReadPsi:
        aa.Psi = data(ConstantTable2.ConstantHashValue(25), AnalysisRowNum)
        CurStep = ConstantTable2.ConstantHashValue(2773)
        GoTo NextStep
ReadDelta:
        aa.Delta = data(ConstantTable2.ConstantHashValue(15), AnalysisRowNum)
        CurStep = 25
        GoTo NextStep
ResetIter:
        aa.iter = ConstantTable2.ConstantHashValue(0)
        CurStep = 19
        GoTo NextStep
ReadAlpha:
        aa.Alpha = data(ConstantTable2.ConstantHashValue(2), AnalysisRowNum)
        CurStep = 16
        GoTo NextStep
ReadPower:
        aa.Power = data(ConstantTable2.ConstantHashValue(1), AnalysisRowNum)
        CurStep = 236
        GoTo NextStep
SplitSizes:
        ' Scope 0 takes N2 straight from the row, 1 scales N1 by the row value, and 2 splits a
        ' total by that value. Any other Scope continues stepping without assigning sizes. Example
        ' for Scope 1: N1 = 20 with a factor of 0.33 gives N2 = Ceiling(6.6) = 7.
        Select Case Scope
            Case 0
                aa.N1 = data(ConstantTable2.ConstantHashValue(12), AnalysisRowNum)
                ' N1 below ConstantKeyValue(0) is raised to it, which sets a floor on the first
                ' group size.
                If aa.N1 < ConstantTable2.ConstantKeyValue(0) Then
                    aa.N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                aa.N2 = data(ConstantTable2.ConstantHashValue(7), AnalysisRowNum)
                GoTo SumSizes
            Case 1
                aa.N1 = data(ConstantTable2.ConstantHashValue(12), AnalysisRowNum)
                If aa.N1 < ConstantTable2.ConstantKeyValue(0) Then
                    aa.N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                ' Ceiling keeps N2 a whole number even when the factor is fractional.
                aa.N2 = Ceiling(aa.N1 * data(ConstantTable2.ConstantHashValue(7), AnalysisRowNum))
                GoTo SumSizes
            Case 2
                GoTo SplitByRatio
            Case Else
                CurStep = 232
                GoTo NextStep
        End Select
ReadTheta1:
        aa.Theta1 = data(ConstantTable2.ConstantHashValue(6), AnalysisRowNum)
        CurStep = 23
        GoTo NextStep
ReadTheta0:
        aa.Theta0 = data(ConstantTable2.ConstantHashValue(8), AnalysisRowNum)
        CurStep = 238
        GoTo NextStep
ReadTa:
        aa.Ta = data(ConstantTable2.ConstantHashValue(31), AnalysisRowNum)
        CurStep = 235
        GoTo NextStep
ReadK:
        aa.K = data(ConstantTable2.ConstantHashValue(24), AnalysisRowNum)
        CurStep = 21
        GoTo NextStep
ReadPhi2:
        aa.Phi2 = data(ConstantTable2.ConstantHashValue(3), AnalysisRowNum)
        CurStep = 20
        GoTo NextStep
ReadTf:
        aa.Tf = data(ConstantTable2.ConstantHashValue(48), AnalysisRowNum)
        CurStep = 22
        GoTo NextStep
SplitByRatio:
        ' SplitByRatio treats position 12 as a total: N1 is the rounded-up share given by the
        ' position-7 value over ConstantKeyValue(10), and N2 is the remainder.
        aa.N1 = Ceiling(data(ConstantTable2.ConstantHashValue(12), AnalysisRowNum) * data(ConstantTable2.ConstantHashValue(7), AnalysisRowNum) / ConstantTable2.ConstantKeyValue(10))
        If aa.N1 < ConstantTable2.ConstantKeyValue(0) Then
            aa.N1 = ConstantTable2.ConstantKeyValue(0)
        End If
        ' Abs keeps N2 non-negative if rounding or the floor pushes N1 above the total. Example: a
        ' total of 50 with N1 = 18 gives N2 = 32.
        aa.N2 = Abs(data(ConstantTable2.ConstantHashValue(12), AnalysisRowNum) - aa.N1)
SumSizes:
        ' N is recomputed from both sizes so that P1 below is a true share of the total.
        aa.N = aa.N1 + aa.N2
        GoTo StartTail
DispatchTail:
        ' The tail reads SolveFor into ynchk, sets P1 = N1 / N and sets P0 to ConstantKeyValue(0)
        ' minus P1. It goes to MarkOld as soon as ynchk equals ConstantHashValue(1).
        tailStep = tailStep Xor ConstantTable2.ConstantHashValue(82)
        Select Case tailStep
            Case -113
                If ynchk = ConstantTable2.ConstantHashValue(1) Then
                    GoTo MarkOld
                End If
                tailStep = -17
                GoTo DispatchTail
            Case -112
                ynchk = aa.SolveFor
                tailStep = -13
                GoTo DispatchTail
            Case -111
                ' "/" always divides as Double in Visual Basic, so an N of zero yields an infinite
                ' or NaN share rather than raising an exception.
                aa.P1 = aa.N1 / aa.N
                tailStep = -18
                GoTo DispatchTail
            Case -110
                aa.P0 = ConstantTable2.ConstantKeyValue(0) - aa.P1
                tailStep = PASS_2025.ShapeFrm2.ComputeSelectorCode(110)
                GoTo DispatchTail
            Case -109
                GoTo CheckSolve
        End Select
StartTail:
        tailStep = HypothesisSolverA.MapCodeToValue(113)
        GoTo DispatchTail
CheckSolve:
        ' CheckSolve falls through into MarkOld, so Old1 and Old2 are set on every route that
        ' leaves this tail.
        countq = ynchk - ConstantTable2.ConstantHashValue(12)
        Call ConstantTable2.ConstantHashValue(1)
MarkOld:
        ' Old1 and Old2 receive ConstantKeyValue(9), the same value that powerfinder and dump
        ' write into fields they could not solve.
        aa.Old1 = ConstantTable2.ConstantKeyValue(9)
        aa.Old2 = ConstantTable2.ConstantKeyValue(9)
        Exit Sub
RetryTest:
        itest = -15
        GoTo DispatchTest
    End Sub

    ''' <summary>
    ''' Computes PowerTrial from the sizes, Theta0, Theta1, Phi1, Phi2, Psi, K, Delta, the times Ta,
    ''' Tf and T, Alpha and AltHypo. Only N and PowerTrial are written back. T is read but never set
    ''' here, so it must already have been derived, as LoadDesignRow does.
    ''' </summary>
    Private Sub calcsize(ByRef aa As PowerTypes.AnderGillDType)
        Dim termD As Double
        Dim termE As Double
        Dim termF As Double
        Dim partH As Double
        Dim partI As Double
        Dim partJ As Double
        Dim partK As Double
        Dim twoK As Double
        Dim nextK As Double
        Dim kPlus As Double
        Dim psiSq As Double
        Dim P1 As Double
        Dim P2 As Double
        Dim Variance As Double
        Dim ZAo As Double
        Dim PowerValue As Double
        Dim hypoCode As Integer
        Dim termB As Double
        Dim headK As Double
        Dim tailK As Double
        Dim headM As Double
        Dim tailM As Double
        Dim deltaT As Double
        Dim deltaTf As Double
        Dim deltaPowK As Double
        Dim deltaPowM As Double
        Dim gammaK As Double
        Dim gammaM As Double
        Dim coefK As Double
        Dim coefR As Double
        Dim diffK As Double
        Dim diffR As Double
        Dim coefM As Double
        Dim coefN As Double
        Dim diffM As Double
        Dim diffN As Double
        Dim invP1 As Double
        Dim invP2 As Double
        Dim phiTerm1 As Double
        Dim phiTerm2 As Double
        Dim alphaArg As Double
        Dim hypoCase As Integer
        Dim argLower As Double
        Dim argUpper As Double
        Dim stat As Double
        Dim argA As Double
        Dim argB As Double
        Dim CurStep As Integer
        Dim VarStep As Integer

        ' N is recomputed first, so callers that only change N1 or N2 still get a consistent
        ' total.
        aa.N = aa.N1 + aa.N2
        GoTo StartSetup
DispatchSetup:
        ' Setup builds twoK, kPlus, nextK and psiSq, gives termB, termD, termE, termF, partH,
        ' partI, partJ and partK starting values, and forms the power-law parts. When Delta
        ' differs from ConstantKeyValue(5), it leaves for ExactTerms instead.
        CurStep = CurStep Xor ConstantTable2.ConstantHashValue(16)
        Select Case CurStep
            Case -122
                nextK = twoK + ConstantTable2.ConstantKeyValue(0)
                GoTo ResetSetup
            Case -121
                partK = ConstantTable2.ConstantKeyValue(5)
                CurStep = -4
                GoTo DispatchSetup
            Case -120
                ' In the power-law form, partH grows as Tf^K. Example: Psi = 2, Tf = 3 and K = 2
                ' give partH = 18.
                partH = aa.Psi * aa.Tf ^ aa.K
                CurStep = -26
                GoTo DispatchSetup
            Case -119
                kPlus = aa.K + ConstantTable2.ConstantKeyValue(0)
                CurStep = -2
                GoTo DispatchSetup
            Case -118
                termF = ConstantTable2.ConstantKeyValue(5)
                CurStep = -31
                GoTo DispatchSetup
            Case -117
                termB = ConstantTable2.ConstantKeyValue(5)
                CurStep = -1
                GoTo DispatchSetup
            Case -116
                twoK = aa.K + aa.K
                CurStep = -10
                GoTo DispatchSetup
            Case -115
                ' Accrual part for the first moment. Example: T = 3, Psi = 1, Ta = 2, K = 1 and Tf
                ' = 1 give headK = 3 / 2 * (3 - 1) = 3. tailK is then subtracted from it.
                headK = aa.T * aa.Psi / aa.Ta * (aa.T ^ aa.K - aa.Tf ^ aa.K)
                tailK = aa.Psi * aa.K / (aa.Ta * kPlus) * (aa.T ^ kPlus - aa.Tf ^ kPlus)
                partI = headK - tailK
                CurStep = -25
                GoTo DispatchSetup
            Case -114
                psiSq = aa.Psi * aa.Psi
                CurStep = -29
                GoTo DispatchSetup
            Case -113
                termD = ConstantTable2.ConstantKeyValue(5)
                CurStep = -30
                GoTo DispatchSetup
            Case -112
                ' When Ta is not above ConstantKeyValue(5), the accrual steps are skipped and
                ' partI and partK keep whatever earlier steps put in them.
                If Not (aa.Ta > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo SumFirst
                End If
                CurStep = -3
                GoTo DispatchSetup
            Case -111
                partH = ConstantTable2.ConstantKeyValue(5)
                CurStep = -28
                GoTo DispatchSetup
            Case -110
                termE = ConstantTable2.ConstantKeyValue(5)
                CurStep = -6
                GoTo DispatchSetup
            Case -109
                ' A Delta that differs from ConstantKeyValue(5) switches every part to the
                ' gamma-based forms in ExactTerms. Otherwise the closed power forms are kept.
                If aa.Delta <> ConstantTable2.ConstantKeyValue(5) Then
                    GoTo ExactTerms
                End If
                CurStep = SampleSizeCalculator2.SelectConstant(84)
                GoTo DispatchSetup
            Case -108
                partI = ConstantTable2.ConstantKeyValue(5)
                CurStep = -27
                GoTo DispatchSetup
            Case -107
                partJ = ConstantTable2.ConstantKeyValue(5)
                CurStep = -9
                GoTo DispatchSetup
            Case -106
                ' partJ is the squared counterpart of partH: it uses psiSq and the exponent twoK
                ' and is divided by ConstantKeyValue(8).
                partJ = psiSq * aa.Tf ^ twoK / ConstantTable2.ConstantKeyValue(8)
                CurStep = -32
                GoTo DispatchSetup
            Case -105
                ' partK mirrors partI with psiSq, twoK and nextK in place of Psi, K and kPlus.
                headM = aa.T * psiSq / (aa.Ta * ConstantTable2.ConstantKeyValue(8)) * (aa.T ^ twoK - aa.Tf ^ twoK)
                tailM = psiSq * aa.K / (aa.Ta * nextK) * (aa.T ^ nextK - aa.Tf ^ nextK)
                partK = headM - tailM
                CurStep = -24
                GoTo DispatchSetup
            Case -104
                GoTo SumFirst
        End Select
StartSetup:
        CurStep = Support.ValueSource.SeedKey(88)
        GoTo DispatchSetup
ExactTerms:
        ' ExactTerms reads twoK, kPlus, nextK and psiSq, which only the setup dispatcher assigns.
        ' Those steps must therefore run before Delta is tested.
        deltaT = aa.Delta * aa.T
        deltaTf = aa.Delta * aa.Tf
        deltaPowK = aa.Delta ^ aa.K
        deltaPowM = aa.Delta ^ twoK
        gammaK = GammaTerm(aa.K, deltaTf)
        gammaM = GammaTerm(twoK, deltaTf)
        ' Each part divides by a power of Delta, scaling the GammaTerm value taken at Delta * Tf.
        partH = gammaK * aa.Psi * aa.K / deltaPowK
        partJ = gammaM * psiSq * aa.K / deltaPowM
        ' The accrual parts use GammaDifference between Delta * T and Delta * Tf. When T equals
        ' Tf, every difference is zero and so are partI and partK.
        If aa.Ta > ConstantTable2.ConstantKeyValue(5) Then
            coefK = aa.T * aa.Psi * aa.K / (aa.Ta * deltaPowK)
            coefR = aa.Psi * aa.K / (aa.Ta * aa.Delta ^ kPlus)
            diffK = GammaDifference(aa.K, deltaT, deltaTf)
            diffR = GammaDifference(kPlus, deltaT, deltaTf)
            partI = coefK * diffK - coefR * diffR
            coefM = aa.T * psiSq * aa.K / (aa.Ta * deltaPowM)
            coefN = psiSq * aa.K / (aa.Ta * aa.Delta ^ nextK)
            diffM = GammaDifference(twoK, deltaT, deltaTf)
            diffN = GammaDifference(nextK, deltaT, deltaTf)
            partK = coefM * diffM - coefN * diffN
        End If
SumFirst:
        ' termB (partH + partI) serves as the group-2 denominator in Variance, and termE scales it
        ' by Theta1 for group 1.
        termB = partH + partI
        GoTo StartVariance
DispatchVariance:
        ' This dispatch forms P1, P2, termD = partJ + partK, termE and termF, then Variance, and
        ' then selects the critical value from AltHypo.
        VarStep = VarStep Xor ConstantTable2.ConstantHashValue(137)
        Select Case VarStep
            Case 110
                hypoCode = aa.AltHypo
                VarStep = 12
                GoTo DispatchVariance
            Case 111
                termF = termD * aa.Theta1 * aa.Theta1
                VarStep = 11
                GoTo DispatchVariance
            Case 112
                termD = partJ + partK
                VarStep = ConstantTable2.ConstantHashValue(48)
                GoTo DispatchVariance
            Case 113
                P2 = ConstantTable2.ConstantKeyValue(0) - P1
                VarStep = 10
                GoTo DispatchVariance
            Case 114
                ' If P1 or P2 is zero (every subject in one group), these reciprocals become
                ' infinite. The power is then the Cdf of a non-finite argument.
                invP1 = ConstantTable2.ConstantKeyValue(0) / (P1 * termE)
                invP2 = ConstantTable2.ConstantKeyValue(0) / (P2 * termB)
                phiTerm1 = aa.Phi1 * termF / (P1 * termE * termE)
                phiTerm2 = aa.Phi2 * termD / (P2 * termB * termB)
                ' The Phi terms enter through the squares of termE and termB, weighted by
                ' ConstantKeyValue(8).
                Variance = invP1 + invP2 + ConstantTable2.ConstantKeyValue(8) * (phiTerm1 + phiTerm2)
                VarStep = 22
                GoTo DispatchVariance
            Case 115
                P1 = aa.N1 / aa.N
                VarStep = 9
                GoTo DispatchVariance
            Case 116
                ' AltHypo minus ConstantHashValue(1) picks the lower one-sided (0), upper
                ' one-sided (1) or two-sided (2) critical value. Other values continue through
                ' VarStep 14.
                Select Case hypoCode - ConstantTable2.ConstantHashValue(1)
                    Case 0
                        GoTo LowerOneSided
                    Case 1
                        GoTo UpperOneSided
                    Case 2
                        GoTo TwoSided
                End Select
                VarStep = 14
                GoTo DispatchVariance
            Case 117
                termE = aa.Theta1 * termB
                VarStep = 23
                GoTo DispatchVariance
            Case 118
                GoTo PowerByHypo
        End Select
StartVariance:
        VarStep = ConstantTable2.ConstantHashValue(24)
        GoTo DispatchVariance
LowerOneSided:
        ' Both one-sided cases take the quantile at ConstantKeyValue(0) minus Alpha. Example: if
        ' that argument is 0.95, ZAo is about 1.645.
        alphaArg = ConstantTable2.ConstantKeyValue(0) - aa.Alpha
        ZAo = ApproximationMath.StandardNormalQuantile(alphaArg)
        GoTo PowerByHypo
UpperOneSided:
        alphaArg = ConstantTable2.ConstantKeyValue(0) - aa.Alpha
        ZAo = ApproximationMath.StandardNormalQuantile(alphaArg)
        GoTo PowerByHypo
TwoSided:
        ' The two-sided case divides Alpha by ConstantKeyValue(8) before taking the quantile,
        ' which gives a larger ZAo than the one-sided cases for the same Alpha.
        alphaArg = ConstantTable2.ConstantKeyValue(0) - aa.Alpha / ConstantTable2.ConstantKeyValue(8)
        ZAo = ApproximationMath.StandardNormalQuantile(alphaArg)
PowerByHypo:
        hypoCase = aa.AltHypo
        ' Any AltHypo outside the three cases leaves PowerValue at its Double default of zero, so
        ' PowerTrial becomes zero.
        Select Case hypoCase - ConstantTable2.ConstantHashValue(1)
            Case 0
                ' Example: N = 100, Log(Theta1) - Log(Theta0) = 0.5 and Variance = 4 give 10 * 0.5
                ' / 2 = 2.5. With ZAo = 1.645, the argument is 0.855 and the power is about 0.80.
                argLower = Sqrt(aa.N) * (Log(aa.Theta1) - Log(aa.Theta0)) / Sqrt(Variance) - ZAo
                PowerValue = ApproximationMath.StandardNormalCdf(argLower)
            Case 1
                ' The upper one-sided case reverses the log difference, so power rises when Theta1
                ' is below Theta0.
                argUpper = Sqrt(aa.N) * (Log(aa.Theta0) - Log(aa.Theta1)) / Sqrt(Variance) - ZAo
                PowerValue = ApproximationMath.StandardNormalCdf(argUpper)
            Case 2
                ' The two-sided power combines the Cdf at stat - ZAo with ConstantKeyValue(0)
                ' minus the Cdf at stat + ZAo.
                stat = Sqrt(aa.N) * (Log(aa.Theta0) - Log(aa.Theta1)) / Sqrt(Variance)
                argA = stat - ZAo
                argB = stat + ZAo
                PowerValue = ApproximationMath.StandardNormalCdf(argA) + ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(argB)
        End Select
        GoTo SetPower
ResetSetup:
        CurStep = -7
        GoTo DispatchSetup
SetPower:
        aa.PowerTrial = PowerValue
    End Sub

    ''' <summary>
    ''' Searches for the N1 at which calcsize reaches aa.Power, working on a deep copy. Here alpha
    ''' is not a significance level: it gives N2 directly (UseR 0), a multiplier of N1 (UseR 1) or a
    ''' ratio term (UseR 2). On success, aa gets the sizes and their power; otherwise its size
    ''' fields get the ConstantKeyValue(9) marker.
    ''' </summary>
    Private Sub powerfinder(ByVal alpha As Double, ByRef aa As PowerTypes.AnderGillDType)
        Dim lowThrust As Double
        Dim N1One As Double
        Dim N2One As Double
        Dim VarCS As Integer
        Dim finishCase As Integer
        Dim POld As Double
        Dim POld2 As Double
        Dim sizer As PowerTypes.AnderGillDType
        Dim CS As Integer
        Dim locThrust As Double
        Dim SimplethrustK As Integer
        Dim useRCase As Integer
        Dim dimThrust As Double
        Dim SimplethrustK1 As Integer
        Dim searchStep As Integer
        Dim bisectStep As Integer
        Dim tailStep As Integer

        ' POld holds the largest size known to fall short, and POld2 the size to try next.
        ' Together they become the bisection bracket.
        POld = ConstantTable2.ConstantKeyValue(26)
        POld2 = ConstantTable2.ConstantKeyValue(19)
        ' Trials run on sizer so that aa is only written once a result is chosen.
        sizer = WindowHelpers.DeepCopy(aa)
        CS = ConstantTable2.ConstantHashValue(0)
        locThrust = ConstantTable2.ConstantKeyValue(27)
        SimplethrustK = ConstantTable2.ConstantHashValue(1)
        ' Growth phase: N1 is multiplied by ConstantKeyValue(20) on each pass. It stops when the
        ' target is met (CS set), when power stops changing, when N1 passes
        ' GlobalState.MaxSampleSize, or when the pass limit runs out.
        Do
            sizer.N1 = POld2
            useRCase = sizer.UseR
            Select Case useRCase
                Case 0
                    sizer.N2 = alpha
                Case 1
                    sizer.N2 = sizer.N1 * alpha
                Case 2
                    ' With UseR 2, an alpha of zero divides by zero and gives a non-finite N2.
                    sizer.N2 = sizer.N1 * (ConstantTable2.ConstantKeyValue(10) - alpha) / alpha
            End Select
            sizer.N2 = Ceiling(sizer.N2)
            Call calcsize(sizer)
            ' Power equal to the previous pass means a larger N1 no longer changes the result. CS
            ' is cleared, so bisection is skipped and the failure markers are written.
            If locThrust = sizer.PowerTrial Then CS = ConstantTable2.ConstantHashValue(0) : Exit Do
            locThrust = sizer.PowerTrial
            ' The first N1 reaching the target becomes the upper bracket end, and the last one
            ' that fell short stays in POld.
            If sizer.PowerTrial >= aa.Power Then
                POld2 = sizer.N1
                CS = ConstantTable2.ConstantHashValue(1) : Exit Do
            End If
            POld2 = POld2 * ConstantTable2.ConstantKeyValue(20)
            POld = sizer.N1
            ' The cap is checked against the size just tried, after it has been stored in POld.
            If POld > GlobalState.MaxSampleSize Then Exit Do
            SimplethrustK = SimplethrustK + ConstantTable2.ConstantHashValue(1)
        Loop While SimplethrustK <= ConstantTable2.ConstantHashValue(541)

        If CS = ConstantTable2.ConstantHashValue(1) Then
            dimThrust = ConstantTable2.ConstantKeyValue(20)
            GoTo StartSearch
DispatchSearch:
            ' The search dispatch sets lowThrust, N1One, N2One and the pass counter, then runs the
            ' bisection loop.
            searchStep = searchStep Xor ConstantTable2.ConstantHashValue(14)
            Select Case searchStep
                Case 118
                    N2One = ConstantTable2.ConstantKeyValue(28)
                    searchStep = 12
                    GoTo DispatchSearch
                Case 119
                    N1One = ConstantTable2.ConstantKeyValue(27)
                    searchStep = ConstantTable2.ConstantHashValue(12)
                    GoTo DispatchSearch
                Case 120
                    lowThrust = ConstantTable2.ConstantKeyValue(27)
                    searchStep = 2
                    GoTo DispatchSearch
                Case 121
                    SimplethrustK1 = ConstantTable2.ConstantHashValue(1)
                    Do
                        ' The midpoint of the bracket is taken. Example: if it rounds up to 24 and
                        ' reaches the target, POld2 becomes 24; otherwise POld becomes 24.
                        sizer.N1 = (POld + POld2) / ConstantTable2.ConstantKeyValue(8)
                        GoTo StartBisect
DispatchBisect:
                        bisectStep = bisectStep Xor ConstantTable2.ConstantHashValue(17)
                        Select Case bisectStep
                            Case -110
                                Select Case VarCS
                                    Case 0
                                        GoTo SetRatio0
                                    Case 1
                                        GoTo SetRatio1
                                    Case 2
                                        GoTo SetRatio2
                                End Select
                                bisectStep = -29
                                GoTo DispatchBisect
                            Case -109
                                VarCS = sizer.UseR
                                bisectStep = -28
                                GoTo DispatchBisect
                            Case -108
                                ' Ceiling keeps N1 whole, so the bracket can stop shrinking. The
                                ' repeat check at RoundN2 catches that case.
                                sizer.N1 = Ceiling(sizer.N1)
                                bisectStep = PASS_2025.ShapeFrm2.ComputeSelectorCode(116)
                                GoTo DispatchBisect
                            Case -107
                                GoTo RoundN2
                        End Select
StartBisect:
                        bisectStep = SampleSizeCalculator2.SelectConstant(71)
                        GoTo DispatchBisect
SetRatio0:
                        sizer.N2 = alpha
                        GoTo RoundN2
SetRatio1:
                        sizer.N2 = sizer.N1 * alpha
                        GoTo RoundN2
SetRatio2:
                        sizer.N2 = sizer.N1 * (ConstantTable2.ConstantKeyValue(10) - alpha) / alpha
RoundN2:
                        sizer.N2 = Ceiling(sizer.N2)
                        sizer.N = sizer.N1 + sizer.N2
                        ' Matching the previous pass's pair means the rounded midpoint no longer
                        ' moves, so the loop ends.
                        If sizer.N1 = N1One And sizer.N2 = N2One Then
                            Exit Do
                        End If
                        Call calcsize(sizer)
                        If sizer.PowerTrial >= aa.Power Then
                            POld2 = sizer.N1
                            dimThrust = sizer.PowerTrial
                        Else
                            POld = sizer.N1
                            lowThrust = sizer.PowerTrial
                        End If
                        ' The loop also ends once the powers at the two bracket ends differ by
                        ' less than ConstantKeyValue(29). dimThrust and lowThrust start from
                        ' ConstantKeyValue(20) and ConstantKeyValue(27), so the first test
                        ' compares against those.
                        If dimThrust - lowThrust < ConstantTable2.ConstantKeyValue(29) Then Exit Do
                        N1One = sizer.N1
                        N2One = sizer.N2
                        SimplethrustK1 = SimplethrustK1 + ConstantTable2.ConstantHashValue(1)
                    Loop While SimplethrustK1 <= ConstantTable2.ConstantHashValue(32)
                    ' POld2, the smallest tried N1 that met the target, goes to aa with N2 rebuilt
                    ' by the same UseR rule. calcsize then runs on aa so that PowerTrial matches
                    ' the stored sizes.
                    aa.N1 = POld2
                    Select Case aa.UseR
                        Case 0
                            aa.N2 = alpha
                        Case 1
                            aa.N2 = aa.N1 * alpha
                        Case 2
                            aa.N2 = aa.N1 * (ConstantTable2.ConstantKeyValue(10) - alpha) / alpha
                    End Select
                    aa.N2 = Ceiling(aa.N2)
                    Call calcsize(aa)
                    GoTo SetBeta
            End Select
StartSearch:
            searchStep = ConstantTable2.ConstantHashValue(48)
            GoTo DispatchSearch
        End If

        ' Failure path: N1 and, through the tail dispatch, N, PowerTrial, Alpha and BetaTrial
        ' receive the ConstantKeyValue(9) marker.
        aa.N1 = ConstantTable2.ConstantKeyValue(9)
        GoTo StartTail
DispatchTail:
        tailStep = tailStep Xor ConstantTable2.ConstantHashValue(329)
        Select Case tailStep
            Case 123
                ' With UseR 1 or 2, N2 is also set to the marker. With UseR 0 it is left as it
                ' was.
                Select Case finishCase
                    Case 0
                        GoTo SetBeta
                    Case 1
                        GoTo ClearN2
                    Case 2
                        GoTo ClearN2Last
                End Select
                tailStep = 250
                GoTo DispatchTail
            Case 124
                aa.BetaTrial = ConstantTable2.ConstantKeyValue(9)
                tailStep = 5
                GoTo DispatchTail
            Case 125
                aa.N = ConstantTable2.ConstantKeyValue(9)
                tailStep = ConstantTable2.ConstantHashValue(2610)
                GoTo DispatchTail
            Case 126
                finishCase = aa.UseR
                tailStep = 0
                GoTo DispatchTail
            Case 127
                aa.PowerTrial = ConstantTable2.ConstantKeyValue(9)
                tailStep = 7
                GoTo DispatchTail
            Case 128
                aa.Alpha = ConstantTable2.ConstantKeyValue(9)
                tailStep = 4
                GoTo DispatchTail
            Case 129
                GoTo SetBeta
        End Select
StartTail:
        tailStep = ConstantTable2.ConstantHashValue(8)
        GoTo DispatchTail
ClearN2:
        aa.N2 = ConstantTable2.ConstantKeyValue(9)
        GoTo SetBeta
ClearN2Last:
        aa.N2 = ConstantTable2.ConstantKeyValue(9)
SetBeta:
        ' BetaTrial is ConstantKeyValue(0) minus PowerTrial unless Power itself holds the marker.
        ' Both the success and failure paths end here.
        If aa.Power = ConstantTable2.ConstantKeyValue(9) Then
            aa.BetaTrial = ConstantTable2.ConstantKeyValue(9)
        Else
            aa.BetaTrial = ConstantTable2.ConstantKeyValue(0) - aa.PowerTrial
        End If
        Exit Sub
    End Sub

    ''' <summary>
    ''' Runs the same grow-then-bisect search as powerfinder, but over N2 with N1 held fixed. It
    ''' sets UseR on the caller's record to ConstantHashValue(0) and writes the found N2, its power
    ''' and BetaTrial back to aa.
    ''' </summary>
    Private Sub dump(ByRef aa As PowerTypes.AnderGillDType)
        Dim POld2 As Double
        Dim ObjW As Object
        Dim lowThrust As Double
        Dim N1One As Double
        Dim N2One As Double
        Dim POld As Double
        Dim sizer As PowerTypes.AnderGillDType
        Dim VarNwcopy As Integer
        Dim locThrust As Double
        Dim ObjJ As Integer
        Dim dimThrust As Double
        Dim SimplethrustK As Integer
        Dim CurStep As Integer
        Dim innerStep As Integer
        Dim tailStep As Integer

        POld = ConstantTable2.ConstantKeyValue(26)
        GoTo StartStep
DispatchStep:
        CurStep = CurStep Xor ConstantTable2.ConstantHashValue(634)
        Select Case CurStep
            Case -117
                ObjW = aa
                GoTo ResetStep
            Case -116
                POld2 = ConstantTable2.ConstantKeyValue(19)
                CurStep = -4
                GoTo DispatchStep
            Case -115
                aa.UseR = ConstantTable2.ConstantHashValue(0)
                CurStep = Support.ValueSource.SeedKey(90)
                GoTo DispatchStep
            Case -114
                ' sizer is a deep copy taken through ObjW, so trial sizes are written to sizer
                ' rather than to the fields of aa.
                sizer = WindowHelpers.DeepCopy(ObjW)
                aa = ObjW
                VarNwcopy = ConstantTable2.ConstantHashValue(0)
                locThrust = ConstantTable2.ConstantKeyValue(27)
                ObjJ = ConstantTable2.ConstantHashValue(1)
                Do
                    ' Growth phase over N2: it multiplies by ConstantKeyValue(20) and stops on
                    ' reaching the target, on unchanged power, on passing MaxSampleSize or at the
                    ' pass limit.
                    sizer.N2 = POld2
                    Call calcsize(sizer)
                    If locThrust = sizer.PowerTrial Then
                        VarNwcopy = ConstantTable2.ConstantHashValue(0)
                        Exit Do
                    End If
                    locThrust = sizer.PowerTrial
                    If sizer.PowerTrial >= aa.Power Then
                        POld2 = sizer.N2
                        VarNwcopy = ConstantTable2.ConstantHashValue(1)
                        Exit Do
                    End If
                    POld2 = POld2 * ConstantTable2.ConstantKeyValue(20)
                    POld = sizer.N2
                    If POld > GlobalState.MaxSampleSize Then
                        Exit Do
                    End If
                    ObjJ = ObjJ + ConstantTable2.ConstantHashValue(1)
                Loop While ObjJ <= ConstantTable2.ConstantHashValue(541)
                If VarNwcopy = ConstantTable2.ConstantHashValue(1) Then
                    dimThrust = ConstantTable2.ConstantKeyValue(20)
                    GoTo StartInner
DispatchInner:
                    innerStep = innerStep Xor ConstantTable2.ConstantHashValue(138)
                    Select Case innerStep
                        Case 120
                            N2One = ConstantTable2.ConstantKeyValue(28)
                            innerStep = 2
                            GoTo DispatchInner
                        Case 121
                            lowThrust = ConstantTable2.ConstantKeyValue(27)
                            innerStep = ConstantTable2.ConstantHashValue(12)
                            GoTo DispatchInner
                        Case 122
                            N1One = ConstantTable2.ConstantKeyValue(27)
                            innerStep = 1
                            GoTo DispatchInner
                        Case 123
                            SimplethrustK = ConstantTable2.ConstantHashValue(1)
                            Do
                                ' Bisection over N2. N1 never changes in sizer, so the repeat
                                ' check below only tells passes apart by N2.
                                sizer.N2 = (POld + POld2) / ConstantTable2.ConstantKeyValue(8)
                                sizer.N2 = Ceiling(sizer.N2)
                                If sizer.N1 = N1One And sizer.N2 = N2One Then
                                    Exit Do
                                End If
                                Call calcsize(sizer)
                                If sizer.PowerTrial >= aa.Power Then
                                    POld2 = sizer.N2
                                    dimThrust = sizer.PowerTrial
                                Else
                                    POld = sizer.N2
                                    lowThrust = sizer.PowerTrial
                                End If
                                If dimThrust - lowThrust < ConstantTable2.ConstantKeyValue(29) Then
                                    Exit Do
                                End If
                                N1One = sizer.N1
                                N2One = sizer.N2
                                SimplethrustK = SimplethrustK + ConstantTable2.ConstantHashValue(1)
                            Loop While SimplethrustK <= ConstantTable2.ConstantHashValue(32)
                            ' The smallest tried N2 that met the target is stored, and power is
                            ' recomputed on aa itself.
                            aa.N2 = POld2
                            Call calcsize(aa)
                            GoTo CheckPower
                    End Select
StartInner:
                    innerStep = ConstantTable2.ConstantHashValue(0)
                    GoTo DispatchInner
                End If
                ' Failure path: N2, N, PowerTrial, Alpha and BetaTrial receive the
                ' ConstantKeyValue(9) marker.
                aa.N2 = ConstantTable2.ConstantKeyValue(9)
                GoTo StartClear
DispatchClear:
                tailStep = tailStep Xor ConstantTable2.ConstantHashValue(14)
                Select Case tailStep
                    Case 112
                        aa.PowerTrial = ConstantTable2.ConstantKeyValue(9)
                        tailStep = 6
                        GoTo DispatchClear
                    Case 113
                        aa.N = ConstantTable2.ConstantKeyValue(9)
                        tailStep = 7
                        GoTo DispatchClear
                    Case 114
                        aa.Alpha = ConstantTable2.ConstantKeyValue(9)
                        tailStep = 5
                        GoTo DispatchClear
                    Case 115
                        GoTo ClearBeta
                End Select
StartClear:
                tailStep = ConstantTable2.ConstantHashValue(7)
                GoTo DispatchClear
ClearBeta:
                aa.BetaTrial = ConstantTable2.ConstantKeyValue(9)
CheckPower:
                ' BetaTrial becomes ConstantKeyValue(0) minus PowerTrial whenever Power is not the
                ' marker. This can overwrite the marker set in ClearBeta.
                If aa.Power <> ConstantTable2.ConstantKeyValue(9) Then
                    GoTo SetBeta
                End If
                GoTo SetNoBeta
        End Select
StartStep:
        CurStep = TrialBoundsThree.GetCaseValue(97)
        GoTo DispatchStep
ResetStep:
        CurStep = -1
        GoTo DispatchStep
SetNoBeta:
        aa.BetaTrial = ConstantTable2.ConstantKeyValue(9)
        Exit Sub
SetBeta:
        aa.BetaTrial = ConstantTable2.ConstantKeyValue(0) - aa.PowerTrial
    End Sub

    ''' <summary>
    ''' Returns Exp(LogGamma(shape)) times the value of RegularizedLowerGamma. When the limit
    ''' equals ConstantKeyValue(5), that value is returned directly and neither library call is
    ''' made.
    ''' </summary>
    Private Function GammaTerm(ByVal shape As Double, ByVal limit As Double) As Double
        Dim result As Double
        Dim gammaPart As Double
        Dim boundPart As Double
        If limit = ConstantTable2.ConstantKeyValue(5) Then
            result = ConstantTable2.ConstantKeyValue(5)
        Else
            ' The gamma factor is formed as Exp(LogGamma(shape)) and then multiplied by the
            ' bounded part from RegularizedLowerGamma.
            gammaPart = Exp(NumericHelpers.LogGamma(shape))
            boundPart = ApproximationMath.RegularizedLowerGamma(limit, shape)
            result = gammaPart * boundPart
        End If
        GammaTerm = result
    End Function

    ''' <summary>
    ''' calcsize passes Delta * T as upper and Delta * Tf as lower. Equal bounds give zero, and
    ''' swapping them flips the sign.
    ''' </summary>
    Private Function GammaDifference(ByVal shape As Double, ByVal upper As Double, ByVal lower As Double) As Double
        Dim upperPart As Double
        Dim lowerPart As Double
        upperPart = GammaTerm(shape, upper)
        lowerPart = GammaTerm(shape, lower)
        GammaDifference = upperPart - lowerPart
    End Function
End Module
