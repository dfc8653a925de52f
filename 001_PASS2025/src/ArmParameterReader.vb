''' <summary>
''' Copies one column of a numeric matrix into a Cox regression record and computes a
''' normal-approximation power and beta for that record. StoreCoxRegressionData fills the record
''' from rows of `values` at `column` and from fields of a log-rank record. ComputeCoxPower reads
''' those stored fields and derives the variance terms, a standardized effect, and PowerTrial and
''' BetaTrial from the standard normal distribution. Both methods take the record ByRef, so every
''' result lands in the caller's structure. Control inside each method moves by label jumps. Integer
''' state variables pick each step: they are XORed with table values, and each step sets the next
''' state.
''' </summary>
Module ArmParameterReader

    ''' <summary>
    ''' Stores Power, Alpha, HI, Deviation0, Deviation1, K and N1 from rows of values at column.
    ''' HeteroInputType and AltHypo come from logRank, and Beta is derived from Power rather than
    ''' read. status is set to CH(0) on entry, and errorFlag is set to CH(0) in the L4 step.
    ''' </summary>
    Private Sub StoreCoxRegressionData(
                     ByRef status As Integer,
                     ByRef errorFlag As Integer,
                     ByRef column As Integer,
                     ByRef coxData As PowerTypes.CoxRegType,
                     ByRef values As Double(,),
                     ByRef logRank As PowerTypes.PASSLogRankType)
        '
        ' stores cox regression data
        '
        Dim fieldState As Integer
        Dim stepState As Integer
        Dim route As Integer
        status = ConstantTable2.ConstantHashValue(0)
        GoTo L3
L0:
        ' L0 XORs stepState, and L2 then loads a new route, so every stored field passes back
        ' through the router at L1 before the next step runs.
        stepState = stepState Xor ConstantTable2.ConstantHashValue(62)
        GoTo L2
L1:
        route = route Xor ConstantTable2.ConstantHashValue(208)
        ' route chooses among restarting at L3, dispatching on stepState, or going to L0. An
        ' unmatched stepState reassigns route and dispatches again instead of leaving the Sub.
        Select Case route
            Case -182
                GoTo L3
            Case -181
                Select Case stepState
                    Case -177
                        GoTo L4
                    Case -176
                        GoTo L5
                    Case -175
                        GoTo L6
                    Case -174
                        GoTo L7
                    Case -173
                        GoTo L8
                    Case -172
                        GoTo L9
                    Case -171
                        GoTo L10
                End Select
                route = -7
                GoTo L1
            Case -180
                GoTo L0
        End Select
L2:
        route = SampleSizeCalculator2.SelectConstant(84)
        GoTo L1
L3:
        stepState = TrialBoundsThree.GetCaseValue(97)
        route = -1
        GoTo L1
L4:
        errorFlag = ConstantTable2.ConstantHashValue(0)
        stepState = -32
        GoTo L0
L5:
        coxData.HeteroInputType = logRank.HeteroInputType
        stepState = -29
        GoTo L0
L6:
        coxData.Power = values(ConstantTable2.ConstantHashValue(1), column)
        stepState = -26
        GoTo L0
L7:
        coxData.AltHypo = logRank.AltHypo
        stepState = SampleSizeCalculator2.SelectConstant(71)
        GoTo L0
L8:
        ' Beta starts at KV(9). L9 keeps that value when Power equals KV(9); otherwise it jumps to
        ' L11, which replaces Beta with KV(0) minus Power.
        coxData.Beta = ConstantTable2.ConstantKeyValue(9)
        stepState = -25
        GoTo L0
L9:
        If coxData.Power <> ConstantTable2.ConstantKeyValue(9) Then
            GoTo L11
        End If
        stepState = -31
        GoTo L0
L10:
        ' Both Beta paths meet at L12, so Alpha is stored whether or not Beta was derived from
        ' Power.
        GoTo L12
L11:
        coxData.Beta = ConstantTable2.ConstantKeyValue(0) - coxData.Power
L12:
        coxData.Alpha = values(ConstantTable2.ConstantHashValue(2), column)
        GoTo L14
L13:
        ' A second state loop stores HI, Deviation0, K, Deviation1 and N1. Each case writes one
        ' field, sets the next fieldState and loops again. Case -175 is the only exit from the
        ' Sub.
        fieldState = fieldState Xor ConstantTable2.ConstantHashValue(53)
        Select Case fieldState
            Case -180
                coxData.HI = values(ConstantTable2.ConstantHashValue(6), column)
                fieldState = -1
                GoTo L13
            Case -179
                coxData.Deviation0 = values(ConstantTable2.ConstantHashValue(15), column)
                fieldState = -31
                GoTo L13
            Case -178
                coxData.K = values(ConstantTable2.ConstantHashValue(12), column)
                fieldState = -29
                GoTo L13
            Case -177
                coxData.Deviation1 = values(ConstantTable2.ConstantHashValue(8), column)
                fieldState = SampleSizeCalculator2.SelectConstant(71)
                GoTo L13
            Case -176
                coxData.N1 = values(ConstantTable2.ConstantHashValue(7), column)
                fieldState = -32
                GoTo L13
            Case -175
                Return
        End Select
L14:
        fieldState = SampleSizeCalculator2.SelectConstant(70)
        GoTo L13
    End Sub

    ''' <summary>
    ''' Reads N1, K, HI, HeteroInputType, Deviation0, Deviation1 and Alpha, the fields that
    ''' StoreCoxRegressionData writes. From them it writes N, SN, VW, VB, R, I2, ZAlpha, PowerTrial
    ''' and BetaTrial. The hypothesis value picks the upper one-sided, lower one-sided or two-sided
    ''' formula.
    ''' </summary>
    Private Sub ComputeCoxPower(
                     ByRef coxData As PowerTypes.CoxRegType,
                     ByRef hypothesis As Integer)
        '
        ' computes power for cox regression
        '
        Dim effect1 As Double = 0
        Dim spread As Double
        Dim effect0 As Double
        Dim zEffect As Double
        Dim inputType As Integer
        Dim hypothesisType As Integer
        Dim argument As Double
        Dim setupState As Integer
        Dim ratioState As Integer
        Dim effectState As Integer
        Dim partialPower As Double
        ' N is taken from N1 alone, so every later term that uses N depends only on that one group
        ' size.
        coxData.N = coxData.N1
        GoTo L1
L0:
        setupState = setupState Xor ConstantTable2.ConstantHashValue(271)
        Select Case setupState
            Case -177
                ' VW becomes KV(0)/(N − KV(51)) only when N exceeds KV(51), which keeps the
                ' divisor positive. Otherwise L2 sets VW to KV(9).
                If Not (coxData.N > ConstantTable2.ConstantKeyValue(51)) Then
                    GoTo L2
                End If
                GoTo L16
            Case -176
                coxData.SN = coxData.N * coxData.K
                setupState = -32
                GoTo L0
            Case -175
                coxData.VW = ConstantTable2.ConstantKeyValue(0) / (coxData.N - ConstantTable2.ConstantKeyValue(51))
                setupState = TrialBoundsThree.GetCaseValue(97)
                GoTo L0
            Case -174
                GoTo L3
        End Select
L1:
        setupState = Support.ValueSource.SeedKey(80)
        GoTo L0
L2:
        coxData.VW = ConstantTable2.ConstantKeyValue(9)
L3:
        ' HeteroInputType 0 sets VB = VW·HI and runs the ratio block. CH(1) goes to L7, which sets
        ' R = HI/(KV(0) − HI), VB = VW·R and I2 = HI. Any other type skips both, so VB, R and I2
        ' keep the values they had on entry.
        inputType = coxData.HeteroInputType
        If inputType <> 0 Then
            If inputType = ConstantTable2.ConstantHashValue(1) Then
                GoTo L7
            End If
            GoTo L8
        End If
        coxData.VB = coxData.VW * coxData.HI
        GoTo L5
L4:
        ratioState = ratioState Xor ConstantTable2.ConstantHashValue(637)
        Select Case ratioState
            Case -180
                ' When R equals KV(5), I2 stays at KV(5) and no division by R happens. Otherwise
                ' L6 sets I2 to KV(0)/(KV(0) + KV(0)/R) in two steps.
                If coxData.R <> ConstantTable2.ConstantKeyValue(5) Then
                    GoTo L6
                End If
                ratioState = -10
                GoTo L4
            Case -179
                coxData.R = coxData.HI
                ratioState = -12
                GoTo L4
            Case -178
                coxData.I2 = ConstantTable2.ConstantKeyValue(5)
                ratioState = -9
                GoTo L4
            Case -177
                GoTo L8
        End Select
L5:
        ratioState = HypothesisSolverA.MapCodeToValue(95)
        GoTo L4
L6:
        coxData.I2 = ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(0) / coxData.R
        coxData.I2 = ConstantTable2.ConstantKeyValue(0) / coxData.I2
        GoTo L8
L7:
        coxData.R = coxData.HI / (ConstantTable2.ConstantKeyValue(0) - coxData.HI)
        coxData.VB = coxData.VW * coxData.R
        coxData.I2 = coxData.HI
L8:
        ' spread is the square root of |(VW + VB)/K| only when both K and VW exceed KV(5).
        ' Otherwise spread is KV(9), and that later keeps zEffect from being computed.
        If coxData.K > ConstantTable2.ConstantKeyValue(5) And coxData.VW > ConstantTable2.ConstantKeyValue(5) Then
            spread = Math.Sqrt(Math.Abs((coxData.VW + coxData.VB) / coxData.K))
        Else
            spread = ConstantTable2.ConstantKeyValue(9)
        End If
        effect0 = ConstantTable2.ConstantKeyValue(9)
        GoTo L10
L9:
        effectState = effectState Xor ConstantTable2.ConstantHashValue(636)
        Select Case effectState
            Case 182
                effect1 = ConstantTable2.ConstantKeyValue(9)
                effectState = 7
                GoTo L9
            Case 183
                If Not (Math.Abs(coxData.Deviation0) < ConstantTable2.ConstantKeyValue(0)) Then
                    GoTo L12
                End If
                effectState = 8
                GoTo L9
            Case 184
                GoTo L11
        End Select
L10:
        effectState = ConstantTable2.ConstantHashValue(8)
        GoTo L9
L11:
        ' Each effect is log((KV(0) + d)/(KV(0) − d))/KV(8) for its deviation d. It is computed
        ' only when |d| < KV(0), which keeps both parts of the log argument positive. Otherwise
        ' the effect keeps KV(9).
        effect0 = Math.Log((ConstantTable2.ConstantKeyValue(0) + coxData.Deviation0) / (ConstantTable2.ConstantKeyValue(0) - coxData.Deviation0)) / ConstantTable2.ConstantKeyValue(8)
L12:
        If Math.Abs(coxData.Deviation1) < ConstantTable2.ConstantKeyValue(0) Then
            effect1 = Math.Log((ConstantTable2.ConstantKeyValue(0) + coxData.Deviation1) / (ConstantTable2.ConstantKeyValue(0) - coxData.Deviation1)) / ConstantTable2.ConstantKeyValue(8)
        End If
        zEffect = ConstantTable2.ConstantKeyValue(9)
        ' zEffect stays KV(9) unless spread exceeds KV(5) and both effect tests pass. A zEffect of
        ' KV(9) skips every power formula and takes the fallback after the If block.
        If spread > ConstantTable2.ConstantKeyValue(5) And If(effect0 = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0) And If(effect1 = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
            zEffect = (effect1 - effect0) / spread
        End If
        If zEffect <> ConstantTable2.ConstantKeyValue(9) Then
            hypothesisType = hypothesis
            ' hypothesis CH(1) gives the upper one-sided power KV(0) − Φ(zAlpha − zEffect). CH(2)
            ' goes to L13 for the lower one-sided Φ(−zAlpha − zEffect). Any other value goes to
            ' L14, which splits Alpha by KV(8) and adds both tails.
            If hypothesisType <> ConstantTable2.ConstantHashValue(1) Then
                If hypothesisType = ConstantTable2.ConstantHashValue(2) Then
                    GoTo L13
                End If
                GoTo L14
            End If
            argument = ConstantTable2.ConstantKeyValue(0) - coxData.Alpha
            coxData.ZAlpha = ApproximationMath.StandardNormalQuantile(argument)
            argument = coxData.ZAlpha - zEffect
            coxData.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(argument)
            GoTo L15
L13:
            argument = ConstantTable2.ConstantKeyValue(0) - coxData.Alpha
            coxData.ZAlpha = ApproximationMath.StandardNormalQuantile(argument)
            argument = -coxData.ZAlpha - zEffect
            coxData.PowerTrial = ApproximationMath.StandardNormalCdf(argument)
            GoTo L15
L14:
            argument = ConstantTable2.ConstantKeyValue(0) - coxData.Alpha / ConstantTable2.ConstantKeyValue(8)
            coxData.ZAlpha = ApproximationMath.StandardNormalQuantile(argument)
            argument = coxData.ZAlpha - zEffect
            partialPower = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(argument)
            argument = -coxData.ZAlpha - zEffect
            coxData.PowerTrial = partialPower + ApproximationMath.StandardNormalCdf(argument)
L15:
            ' PowerTrial is clamped into the range KV(5) to KV(0) before BetaTrial is taken as
            ' KV(0) minus PowerTrial, so the two always sum to KV(0) on this path.
            If coxData.PowerTrial < ConstantTable2.ConstantKeyValue(5) Then
                coxData.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            End If
            If coxData.PowerTrial > ConstantTable2.ConstantKeyValue(0) Then
                coxData.PowerTrial = ConstantTable2.ConstantKeyValue(0)
            End If
            coxData.BetaTrial = ConstantTable2.ConstantKeyValue(0) - coxData.PowerTrial
            Return
        End If
        ' This fallback runs when no standardized effect could be formed: BetaTrial is set to
        ' KV(0) and PowerTrial to KV(5).
        coxData.BetaTrial = ConstantTable2.ConstantKeyValue(0)
        coxData.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        Return
L16:
        ' L16 is reached only from the N check when N exceeds KV(51). It re-enters the setup loop
        ' instead of taking L2's KV(9) value for VW.
        setupState = -2
        GoTo L0
    End Sub

    Private Enum ArmField As Integer
        Origin = 0
        First = 1
        Second = 2
        Third = 3
        Fourth = 4
        Residual = 5
        Sixth = 6
        Seventh = 7
        Ninth = 9
        Twelfth = 12
        StdDev = 13
        Fourteenth = 14
        Fifteenth = 15
        Ratio = 16
        Seventeenth = 17
        Twentieth = 20
    End Enum

End Module
