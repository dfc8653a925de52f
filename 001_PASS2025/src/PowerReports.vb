' Computes, for groups built from treatment sets, the power of comparing each group's mean ratio
' against the first group. It fills the per-group arrays P, Gcnt, SetLab and PowerCalc inside an
' MCcntlPropDetailType record. The main routine expands each set into its groups, applies a
' Bonferroni-style alpha adjustment, and maps the hypothesis choice to a t quantile level. Power
' comes from the noncentral t CDF. The substitution routine repeats this for a single chosen
' group, and MCProp.T(ConstantHashValue(0)) serves as the scratch result slot for every
' computation.
Option Strict Off
Option Explicit On
Imports PASS_2025.ConstantTable2
Friend Module PowerReports

    ''' <summary>
    ''' Fills MCDet from column GroupNum of P, as in PowerMath. PSet is reallocated to MaxSets +
    ''' ConstantHashValue(1) elements before rows from ConstantHashValue(15) onward are copied in.
    ''' </summary>
    Private Sub LoadReplicateSettings(ByRef Rng As Integer, ByRef Grp As Integer, ByRef GroupNum As Integer, ByRef EffectSize As Double, ByRef SD As Double, ByRef MCDet As PowerTypes.MCcntlPropDetailType, ByRef P As Double(,))
        Dim Nmax As Integer
        Dim K As Integer

        Rng = ConstantHashValue(0)
        Grp = ConstantHashValue(0)
        MCDet.N = P(ConstantHashValue(12), GroupNum)
        MCDet.Power = P(ConstantHashValue(1), GroupNum)
        MCDet.PSet = New Double(MCDet.MaxSets + ConstantHashValue(1) - 1) {}
        MCDet.NBase = P(ConstantHashValue(7), GroupNum)
        MCDet.Alpha = P(ConstantHashValue(2), GroupNum)
        Nmax = MCDet.MaxSets
        EffectSize = ConstantKeyValue(9)
        SD = ConstantKeyValue(9)
        K = ConstantHashValue(15)
        While K <= Nmax
            MCDet.PSet(K) = P(K, GroupNum)
            K = K + ConstantHashValue(1)
        End While
        MCDet.SD = P(ConstantHashValue(26), GroupNum)
        MCDet.R0 = P(ConstantHashValue(68), GroupNum)
    End Sub

    ''' <summary>
    ''' The order of steps matters. Ni must be filled first, because both the total N and every
    ''' group's degrees of freedom come from it. P and SetLab must be built before the power loop
    ''' reads P(Kount).
    ''' </summary>
    Private Sub MCTwoMeansSubjectLevelPower(ByRef MCProp As PowerTypes.MCcntlPropType, ByRef MCDet As PowerTypes.MCcntlPropDetailType)
        Dim Kount As Integer
        Dim group As Integer
        Dim TargetPower As Double
        Dim i As Integer
        Dim j As Integer
        Dim K As Integer
        Dim D1 As Double
        Dim D2 As Double
        Dim Temp As Double
        Dim NiK As Double
        Dim N As Double
        Dim Mu As Double
        Dim Ratio As Double
        Dim Sigma As Double
        Dim Factor As Double
        Dim TmpR As Double
        Dim Tcrit As Double
        Dim LambdaDen As Double
        Dim LambdaR As Double
        Dim _U As Double
        Dim _L As Double
        Dim HR As Double
        Dim LR As Double

        ' Group sizes are produced here. MCDet.N is then rebuilt as their sum starting from
        ' ConstantKeyValue(5), so any N loaded earlier is replaced.
        ButtonSetLoader.ComputeNiDistribution(ConstantHashValue(15), MCDet)
        MCDet.N = ConstantKeyValue(5)
        For K = ConstantHashValue(1) To MCDet.NumGroups Step ConstantHashValue(1)
            MCDet.N += MCDet.Ni(K)
        Next K

        ' Label slots are filled only at the listed indices. Any other slot from 0 to
        ' ConstantHashValue(31) − 1 stays Nothing, so a set that lands there gets an empty label.
        Dim Lab(ConstantHashValue(31) - 1) As String
        Lab(ConstantHashValue(0)) = ""
        Lab(ConstantHashValue(1)) = StringTable.GetText(253315)
        Lab(ConstantHashValue(2)) = StringTable.GetText(253430)
        Lab(ConstantHashValue(12)) = StringTable.GetText(253422)
        Lab(ConstantHashValue(7)) = StringTable.GetText(253414)
        Lab(ConstantHashValue(15)) = StringTable.GetText(253400)
        Lab(ConstantHashValue(8)) = StringTable.GetText(253402)
        Lab(ConstantHashValue(6)) = StringTable.GetText(253407)
        Lab(ConstantHashValue(24)) = StringTable.GetText(253393)
        Lab(ConstantHashValue(25)) = StringTable.GetText(253534)
        Lab(ConstantHashValue(4)) = StringTable.GetText(253514)
        Lab(ConstantHashValue(3)) = StringTable.GetText(253679)

        ' All three arrays get NumGroups + ConstantHashValue(1) slots. The expansion below must
        ' therefore produce no more groups than NumGroups, or P(Kount) goes out of range.
        ReDim MCDet.Gcnt(MCDet.NumGroups + ConstantHashValue(1) - 1)
        ReDim MCDet.P(MCDet.NumGroups + ConstantHashValue(1) - 1)
        ReDim MCDet.SetLab(MCDet.NumGroups + ConstantHashValue(1) - 1)
        Kount = ConstantHashValue(0)
        group = -1
        ' Each set i expands into NGroups(i) consecutive groups that share the set's PSet value
        ' and label. A set with several groups gets numbered labels, e.g. "A" becomes "A1", "A2".
        ' MultipleTreatmentSets is incremented on top of its existing value, so repeated calls
        ' keep accumulating.
        For i = ConstantHashValue(15) To MCDet.MaxSets Step ConstantHashValue(1)
            group = group + ConstantHashValue(1)
            If MCDet.NGroups(i) > ConstantHashValue(1) Then
                MCDet.MultipleTreatmentSets += ConstantHashValue(1)
            End If
            For j = ConstantHashValue(1) To MCDet.NGroups(i) Step ConstantHashValue(1)
                Kount = Kount + ConstantHashValue(1)
                MCDet.P(Kount) = MCDet.PSet(i)
                MCDet.SetLab(Kount) = Lab(group + ConstantHashValue(1))
                If MCDet.NGroups(i) > ConstantHashValue(1) Then
                    MCDet.SetLab(Kount) &= j.ToString
                End If
                MCDet.Gcnt(Kount) = MCDet.NGroups(i)
            Next j
        Next i

        ReDim MCDet.PowerCalc(MCDet.NumGroups + ConstantHashValue(1) - 1)
        ' Option 1 splits alpha over NumGroups − ConstantHashValue(1) comparisons, and option 2
        ' over the user's BonferroniValue. Any other option leaves MCProp.AdjAlpha at whatever it
        ' held before.
        Select Case MCProp.BonferroniOption
            Case 0
                MCProp.AdjAlpha = MCDet.Alpha
            Case 1
                MCProp.AdjAlpha = MCDet.Alpha / (MCDet.NumGroups - ConstantHashValue(1))
            Case 2
                MCProp.AdjAlpha = MCDet.Alpha / MCProp.BonferroniValue
        End Select
        MCDet.AdjAlpha = MCProp.AdjAlpha
        ' This maps AltHypo − ConstantHashValue(1) to the t quantile level: alpha, its complement,
        ' or alpha shared across Sides. Other AltHypo values leave TargetPower at 0.
        Select Case MCProp.AltHypo - ConstantHashValue(1)
            Case 0
                TargetPower = MCDet.AdjAlpha
            Case 1
                TargetPower = ConstantKeyValue(0) - MCDet.AdjAlpha
            Case 2
                TargetPower = MCDet.AdjAlpha / MCDet.Sides
        End Select

        ' Every group from ConstantHashValue(2) onward is compared against group
        ' ConstantHashValue(1). Degrees of freedom are the two group sizes minus
        ' ConstantKeyValue(8).
        For Kount = ConstantHashValue(2) To MCDet.NumGroups Step ConstantHashValue(1)
            D1 = MCDet.P(ConstantHashValue(1))
            D2 = MCDet.P(Kount)
            Temp = MCDet.Ni(ConstantHashValue(1))
            NiK = MCDet.Ni(Kount)
            N = Temp + NiK - ConstantKeyValue(8)
            Mu = MCDet.R0
            ' TmpR is the ratio's distance from R0 in units of SD/D1. For example, D1 = 2, D2 = 3,
            ' R0 = 1 and SD = 1 give Ratio 1.5, Sigma 0.5 and TmpR 1 before scaling.
            Ratio = D2 / D1
            ApproximationMath.StudentTQuantile(TargetPower, N)
            Sigma = MCDet.SD / D1
            Factor = NiK / Temp
            TmpR = (Ratio - Mu) / Sigma

            Select Case MCProp.AltHypo
                Case ConstantHashValue(1)
                    Tcrit = ApproximationMath.StudentTQuantile(TargetPower, N)
                    ' The noncentrality is TmpR times √|Ni(1) / (ConstantKeyValue(0)/Factor +
                    ' R0²)|, where Factor is the size ratio NiK/Ni(1). Abs keeps the square root
                    ' defined if the denominator turns negative.
                    LambdaDen = ConstantKeyValue(0) / Factor + Mu * Mu
                    LambdaR = Math.Sqrt(Math.Abs(Temp / LambdaDen))
                    TmpR = TmpR * LambdaR
                    MCProp.T(ConstantHashValue(0)).PowerTrial = ApproximationMath.NoncentralTCdf(Tcrit, N, TmpR)
                    MCProp.T(ConstantHashValue(0)).BetaTrial = ConstantKeyValue(0) - MCProp.T(ConstantHashValue(0)).PowerTrial
                Case ConstantHashValue(2)
                    Tcrit = ApproximationMath.StudentTQuantile(TargetPower, N)
                    LambdaDen = ConstantKeyValue(0) / Factor + Mu * Mu
                    LambdaR = Math.Sqrt(Math.Abs(Temp / LambdaDen))
                    TmpR = TmpR * LambdaR
                    MCProp.T(ConstantHashValue(0)).PowerTrial = ConstantKeyValue(0) - ApproximationMath.NoncentralTCdf(Tcrit, N, TmpR)
                    MCProp.T(ConstantHashValue(0)).BetaTrial = ConstantKeyValue(0) - MCProp.T(ConstantHashValue(0)).PowerTrial
                ' _L takes the negated quantile and is swapped so that it holds the larger bound.
                ' Power is entry 0 minus the noncentral mass LR − HR between the two bounds.
                Case Else
                    _U = ApproximationMath.StudentTQuantile(TargetPower, N)
                    _L = -_U
                    If _L < _U Then
                        NumericHelpers.SwapDoubleRefs(_L, _U)
                    End If
                    LambdaDen = ConstantKeyValue(0) / Factor + Mu * Mu
                    LambdaR = Math.Sqrt(Math.Abs(Temp / LambdaDen))
                    TmpR = TmpR * LambdaR
                    HR = ApproximationMath.NoncentralTCdf(_U, N, TmpR)
                    LR = ApproximationMath.NoncentralTCdf(_L, N, TmpR)
                    MCProp.T(ConstantHashValue(0)).PowerTrial = ConstantKeyValue(0) - (LR - HR)
                    MCProp.T(ConstantHashValue(0)).BetaTrial = ConstantKeyValue(0) - MCProp.T(ConstantHashValue(0)).PowerTrial
            End Select
            ' MCProp.T(ConstantHashValue(0)) is overwritten on every pass, so only
            ' PowerCalc(Kount) keeps each group's result. Slot ConstantHashValue(1), the reference
            ' group, is not written.
            MCProp.T(ConstantHashValue(0)).ActAlpha = ConstantKeyValue(9)
            MCDet.PowerCalc(Kount) = MCProp.T(ConstantHashValue(0)).PowerTrial
        Next Kount

    End Sub

    ''' <summary>
    ''' Runs the same expansion and power formula, but only for group NMax against group
    ''' ConstantHashValue(1). It does not compute Ni or reallocate PowerCalc, so both must already
    ''' hold index NMax.
    ''' </summary>
    Private Sub MCTwoMeansSubjectLevSubstitution(ByRef NMax As Integer, ByRef MCProp As PowerTypes.MCcntlPropType, ByRef MCDet As PowerTypes.MCcntlPropDetailType)
        Dim Lab() As String
        Dim Kount As Integer
        Dim group As Integer
        Dim TargetPower As Double
        Dim AdjAlpha As Double
        Dim i As Integer
        Dim j As Integer
        Dim D1 As Double
        Dim D2 As Double
        Dim Temp As Double
        Dim NiK As Double
        Dim N As Double
        Dim Mu As Double
        Dim Ratio As Double
        Dim Sigma As Double
        Dim Factor As Double
        Dim TmpR As Double
        Dim Tcrit As Double
        Dim LambdaDen As Double
        Dim LambdaR As Double
        Dim _U As Double
        Dim _L As Double
        Dim HR As Double
        Dim LR As Double

        ' MCDet.N becomes the size of just the two compared groups, not the total across all
        ' groups.
        MCDet.N = MCDet.Ni(ConstantHashValue(1)) + MCDet.Ni(NMax)
        ReDim MCDet.Gcnt(MCDet.NumGroups + ConstantHashValue(1) - 1)
        ReDim MCDet.P(MCDet.NumGroups + ConstantHashValue(1) - 1)
        Lab = New String(ConstantHashValue(31) - 1) {}
        Lab(ConstantHashValue(0)) = ""
        Lab(ConstantHashValue(1)) = StringTable.GetText(252331)
        Lab(ConstantHashValue(2)) = StringTable.GetText(252310)
        Lab(ConstantHashValue(12)) = StringTable.GetText(252296)
        Lab(ConstantHashValue(7)) = StringTable.GetText(252397)
        Lab(ConstantHashValue(15)) = StringTable.GetText(252399)
        Lab(ConstantHashValue(8)) = StringTable.GetText(252385)
        Lab(ConstantHashValue(6)) = StringTable.GetText(252387)
        Lab(ConstantHashValue(24)) = StringTable.GetText(252389)
        Lab(ConstantHashValue(25)) = StringTable.GetText(251064)
        Lab(ConstantHashValue(4)) = StringTable.GetText(251066)
        Lab(ConstantHashValue(3)) = StringTable.GetText(251059)
        ReDim MCDet.SetLab(MCDet.NumGroups + ConstantHashValue(1) - 1)
        Kount = ConstantHashValue(0)
        group = -1
        For i = ConstantHashValue(15) To MCDet.MaxSets Step ConstantHashValue(1)
            group = group + ConstantHashValue(1)
            If MCDet.NGroups(i) > ConstantHashValue(1) Then
                MCDet.MultipleTreatmentSets += ConstantHashValue(1)
            End If
            For j = ConstantHashValue(1) To MCDet.NGroups(i) Step ConstantHashValue(1)
                Kount = Kount + ConstantHashValue(1)
                MCDet.P(Kount) = MCDet.PSet(i)
                MCDet.SetLab(Kount) = Lab(group + ConstantHashValue(1))
                If MCDet.NGroups(i) > ConstantHashValue(1) Then
                    MCDet.SetLab(Kount) &= j.ToString
                End If
                MCDet.Gcnt(Kount) = MCDet.NGroups(i)
            Next j
        Next i

        Select Case MCProp.BonferroniOption
            Case 0
                MCProp.AdjAlpha = MCDet.Alpha
            Case 1
                MCProp.AdjAlpha = MCDet.Alpha / (MCDet.NumGroups - ConstantHashValue(1))
            Case 2
                MCProp.AdjAlpha = MCDet.Alpha / MCProp.BonferroniValue
        End Select

        MCDet.AdjAlpha = MCProp.AdjAlpha
        AdjAlpha = MCProp.AdjAlpha / MCDet.Sides
        ApproximationMath.StandardNormalQuantile(AdjAlpha)

        Select Case MCProp.AltHypo - ConstantHashValue(1)
            Case 0
                TargetPower = MCDet.AdjAlpha
            Case 1
                TargetPower = ConstantKeyValue(0) - MCDet.AdjAlpha
            Case 2
                TargetPower = MCDet.AdjAlpha / MCDet.Sides
        End Select

        ' The reference and compared groups are fixed here; they take the place of the loop index
        ' used in MCTwoMeansSubjectLevelPower.
        D1 = MCDet.P(ConstantHashValue(1))
        D2 = MCDet.P(NMax)
        Temp = MCDet.Ni(ConstantHashValue(1))
        NiK = MCDet.Ni(NMax)
        N = Temp + NiK - ConstantKeyValue(8)
        Mu = MCDet.R0
        Ratio = D2 / D1
        ApproximationMath.StudentTQuantile(TargetPower, N)
        Sigma = MCDet.SD / D1
        Factor = NiK / Temp
        TmpR = (Ratio - Mu) / Sigma

        ' The three branches match the main routine: lower CDF, upper complement, and the
        ' two-bound form.
        Select Case MCProp.AltHypo
            Case ConstantHashValue(1)
                Tcrit = ApproximationMath.StudentTQuantile(TargetPower, N)
                LambdaDen = ConstantKeyValue(0) / Factor + Mu * Mu
                LambdaR = Math.Sqrt(Math.Abs(Temp / LambdaDen))
                TmpR = TmpR * LambdaR
                MCProp.T(ConstantHashValue(0)).PowerTrial = ApproximationMath.NoncentralTCdf(Tcrit, N, TmpR)
                MCProp.T(ConstantHashValue(0)).BetaTrial = ConstantKeyValue(0) - MCProp.T(ConstantHashValue(0)).PowerTrial
            Case ConstantHashValue(2)
                Tcrit = ApproximationMath.StudentTQuantile(TargetPower, N)
                LambdaDen = ConstantKeyValue(0) / Factor + Mu * Mu
                LambdaR = Math.Sqrt(Math.Abs(Temp / LambdaDen))
                TmpR = TmpR * LambdaR
                MCProp.T(ConstantHashValue(0)).PowerTrial = ConstantKeyValue(0) - ApproximationMath.NoncentralTCdf(Tcrit, N, TmpR)
                MCProp.T(ConstantHashValue(0)).BetaTrial = ConstantKeyValue(0) - MCProp.T(ConstantHashValue(0)).PowerTrial
            Case Else
                _U = ApproximationMath.StudentTQuantile(TargetPower, N)
                _L = -_U
                If _L < _U Then
                    NumericHelpers.SwapDoubleRefs(_L, _U)
                End If
                LambdaDen = ConstantKeyValue(0) / Factor + Mu * Mu
                LambdaR = Math.Sqrt(Math.Abs(Temp / LambdaDen))
                TmpR = TmpR * LambdaR
                HR = ApproximationMath.NoncentralTCdf(_U, N, TmpR)
                LR = ApproximationMath.NoncentralTCdf(_L, N, TmpR)
                MCProp.T(ConstantHashValue(0)).PowerTrial = ConstantKeyValue(0) - (LR - HR)
                MCProp.T(ConstantHashValue(0)).BetaTrial = ConstantKeyValue(0) - MCProp.T(ConstantHashValue(0)).PowerTrial
        End Select
        MCProp.T(ConstantHashValue(0)).ActAlpha = ConstantKeyValue(9)
        ' Only slot NMax of PowerCalc is written, so the other groups' stored results stay
        ' unchanged.
        MCDet.PowerCalc(NMax) = MCProp.T(ConstantHashValue(0)).PowerTrial

    End Sub

    ''' <summary>
    ''' Scanning starts at index ConstantHashValue(2) with MinValue seeded at ConstantKeyValue(0).
    ''' Values at or above that seed never replace it.
    ''' </summary>
    Private Sub FindMinimum(ByRef Values As Double(), ByRef Count As Integer, ByRef MinValue As Double)
        Dim Index As Integer

        MinValue = ConstantKeyValue(0)
        For Index = ConstantHashValue(2) To Count Step ConstantHashValue(1)
            If Values(Index) < MinValue Then
                MinValue = Values(Index)
            End If
        Next Index
    End Sub

    ''' <summary>
    ''' The first call returns entry 19. Later calls step into the bracket by a fraction chosen from
    ''' its width, truncated with Fix. A non-positive width first moves Lower up to Upper.
    ''' </summary>
    Private Sub NextSearchPoint(ByRef Iteration As Integer, ByRef Lower As Double, ByRef Upper As Double, ByRef Result As Double)
        Dim Width As Double

        Iteration = Iteration + ConstantHashValue(1)
        Select Case Iteration
            Case ConstantHashValue(1)
                Result = ConstantKeyValue(19)
                Return
        End Select

        Width = Upper - Lower
        If Width <= ConstantKeyValue(0) Then
            Lower = Upper
            Width = ConstantKeyValue(5)
        End If

        If Width > ConstantKeyValue(42) Then
            Result = Fix(Lower + Width * ConstantKeyValue(43))
        ElseIf Width > ConstantKeyValue(44) Then
            Result = Fix(Lower + Width * ConstantKeyValue(45))
        ElseIf Width > ConstantKeyValue(46) Then
            Result = Fix(Lower + Width * ConstantKeyValue(47))
        Else
            Result = Fix((Lower + Upper) / ConstantKeyValue(8))
        End If
    End Sub

End Module
