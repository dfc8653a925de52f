' Turns stratified two-group study inputs into a normal-approximation power value. The Read
' methods take one value per set from the panel array at a fixed base index plus the set's SetRow
' offset, check its range, copy it to that set's strata and record the pattern codes.
' LoadStrataArrays then copies those codes and values into a SimulationState and builds the
' per-stratum arrays through LoadByPattern, AllocateSampleSizes and SplitByProportion.
' ComputePower combines the per-stratum weights and effects into a z value and writes Power. In
' the per-stratum arrays, slot 0 holds a total or summary and strata use slots 1 through FlagL.
Partial Friend Module WmwPowerCalculator

    ''' <summary>
    ''' Reads FlagL, ValuesR, ValuesP, ValuesM, CountG and Alpha as LoadStrataArrays leaves them,
    ''' and overwrites calc.Power, so it must run after that load. Each stratum gets the weight
    ''' share times (key-0 value minus share) times sizeRatio. Share is the second group's fraction
    ''' of the stratum and sizeRatio is the stratum's fraction of ValuesR(0). The weighted effect
    ''' sum is scaled by the square root of the total over the summed weight, shifted by a normal
    ''' quantile and mapped through the normal CDF.
    ''' </summary>
    Private Sub ComputePower(ByRef calc As PowerTypes.SimulationState)
        'Complete calculations of individual variance components
        Dim sizeRatio(calc.FlagL) As Double
        Dim groupShare(calc.FlagL) As Double
        ' Slot 0 is skipped because ValuesR(0) is the overall total that serves as the denominator
        ' of every ratio.
        For n0 As Integer = 1 To calc.FlagL
            sizeRatio(n0) = calc.ValuesR(n0) / calc.ValuesR(0)
            'ni/n
            groupShare(n0) = calc.ValuesP(n0) / calc.ValuesR(n0)
            'Proportion of sample size
        Next n0
        Dim smi As Double = ConstantTable2.ConstantKeyValue(5)
        'Sum of sample size * effect
        Dim i1 As Integer
        Dim vsmi As Double = ConstantTable2.ConstantKeyValue(5)
        'Variance total
        Dim Wr As Double
        ' This pass repeats the ratio and share computation, then accumulates. vsmi sums the
        ' weights, and smi sums each weight times the stratum's effect measured from the key-11
        ' constant.
        For i1 = 1 To calc.FlagL
            Dim deviation As Double = calc.ValuesM(i1) - ConstantTable2.ConstantKeyValue(11)
            sizeRatio(i1) = calc.ValuesR(i1) / calc.ValuesR(0)
            groupShare(i1) = calc.ValuesP(i1) / calc.ValuesR(i1)
            Wr = groupShare(i1) * (ConstantTable2.ConstantKeyValue(0) - groupShare(i1)) * sizeRatio(i1)
            vsmi = vsmi + Wr
            smi = smi + Wr * deviation
        Next
        ' The summed weight is scaled by the key-138 constant before it enters the square root
        ' below.
        vsmi = vsmi / ConstantTable2.ConstantKeyValue(138)
        Dim zalpha As Double
        ' A CountG of zero (copied from AltHypo) divides alpha by the key-8 constant; any nonzero
        ' CountG uses alpha unchanged.
        If Not CBool(calc.CountG) Then
            zalpha = calc.Alpha / ConstantTable2.ConstantKeyValue(8)
        Else
            zalpha = calc.Alpha
        End If
        Dim Za As Double = ConstantTable2.ConstantKeyValue(0) - zalpha
        ' Zb is the normal quantile at Za, the value the standardized effect has to exceed.
        Dim Zb As Double = ApproximationMath.StandardNormalQuantile(Za)
        Dim ZP As Double
        ' The sign flip makes an smi below the key-5 threshold count by its size, so effects on
        ' either side give the same power. Math.Abs keeps the square root defined if the ratio
        ' turns negative.
        If smi >= ConstantTable2.ConstantKeyValue(5) Then
            ZP = smi * Math.Sqrt(Math.Abs(calc.ValuesR(0) / vsmi)) - Zb
        Else
            ZP = -smi * Math.Sqrt(Math.Abs(calc.ValuesR(0) / vsmi)) - Zb
        End If
        ' The normal CDF at ZP becomes the power and reaches the caller through the ByRef calc.
        calc.Power = ApproximationMath.StandardNormalCdf(ZP)
    End Sub

    ''' <summary>
    ''' Copies the pattern codes, stratum count, and the alpha and power picked by wmw.i1 and wmw.i2
    ''' into calc, then builds per-stratum arrays. These are ValuesM effects, ValuesN allocation
    ''' ratios, ValuesR stratum sizes, ValuesO and ValuesP first- and second-group sizes, and
    ''' ValuesQ stratum shares. The SAPType code written by ReadSampleSizeInputs picks the branch.
    ''' Most branches split each stratum with SplitByProportion; the direct group-size branch
    ''' instead derives R, N and Q from O and P.
    ''' </summary>
    Private Sub LoadStrataArrays(ByRef wmw As PowerTypes.StrataWMWType, ByRef calc As PowerTypes.SimulationState)
        'set local variables
        calc.CountG = wmw.AltHypo
        calc.CountA = wmw.SolveFor
        calc.CountB = wmw.SAPType
        calc.CountC = wmw.GAPType
        calc.CountD = wmw.P1Type
        calc.CountE = wmw.N1Type
        calc.CountF = wmw.N2Type
        calc.FlagL = wmw.NumStrata
        calc.Alpha = wmw.ALval(wmw.i1)
        calc.Power = wmw.PWval(wmw.i2)
        'Set the P1 values of the strata
        Dim us As Integer = ConstantTable2.ConstantHashValue(2)
        ' Effects and allocation ratios use the mode held at hash key 2, while the size arrays
        ' below use mode 1, which makes LoadByPattern leave the sum of the strata in slot 0.
        LoadByPattern(us, calc.CountD, calc.FlagL, wmw.P1val(wmw.i4), wmw.P1Strata, calc.ValuesM)
        Dim i As Integer
        ' CountB holds SAPType; a code not listed below leaves the O, P, Q, R and N arrays as they
        ' were.
        Select Case calc.CountB
            Case 0
                'Get the group allocation ratio
                us = ConstantTable2.ConstantHashValue(2)
                LoadByPattern(us, wmw.GAPnType, calc.FlagL, wmw.GAPval(wmw.i3), wmw.GAPStrata, calc.ValuesN)
                'Get the strata sample sizes
                us = 1
                ' Pattern 0 gives every stratum the common size SigmaValue; patterns 1 and 2 copy
                ' NhStrata.
                LoadByPattern(us, wmw.SAPnType, calc.FlagL, calc.SigmaValue, wmw.NhStrata, calc.ValuesR)
                calc.ValuesO = New Double(calc.FlagL) {}
                calc.ValuesP = New Double(calc.FlagL) {}
                calc.ValuesQ = New Double(calc.FlagL) {}
                ' Scratch array for SplitByProportion, which redimensions it and returns the first
                ' group in slot 1 and the second in slot 2.
                Dim aod(ConstantTable2.ConstantHashValue(12) - 1) As Double
                For i = 1 To calc.FlagL
                    SplitByProportion(calc.ValuesR(i), calc.ValuesN(i), aod)
                    calc.ValuesO(i) = aod(1)
                    calc.ValuesP(i) = aod(2)
                    ' Group totals accumulate in slot 0 of the freshly allocated arrays, which
                    ' start at zero.
                    calc.ValuesO(0) += calc.ValuesO(i)
                    calc.ValuesP(0) += calc.ValuesP(i)
                    calc.ValuesQ(i) = ConstantTable2.ConstantKeyValue(0)
                Next i
                ' The total is reset to the common size times the stratum count, replacing the sum
                ' LoadByPattern left in slot 0.
                calc.ValuesR(0) = calc.SigmaValue * calc.FlagL

            Case 1
                'Get the group allocation ratio
                us = ConstantTable2.ConstantHashValue(2)
                LoadByPattern(us, wmw.GAPnType, calc.FlagL, wmw.GAPval(wmw.i3), wmw.GAPStrata, calc.ValuesN)
                'Get the strata proportions
                us = 1
                ' Shares come from SAPStrata, or equal calc.N in every stratum for pattern 0.
                ' AllocateSampleSizes normalizes them by their sum, so pattern 0 yields equal
                ' strata that add up to calc.N.
                LoadByPattern(us, wmw.SAPnType, calc.FlagL, calc.N, wmw.SAPStrata, calc.ValuesQ)
                calc.ValuesR = New Double(calc.FlagL) {}
                AllocateSampleSizes(calc.FlagL, calc.N, calc.ValuesQ, calc.ValuesR)
                calc.ValuesO = New Double(calc.FlagL) {}
                calc.ValuesP = New Double(calc.FlagL) {}
                Dim aod(ConstantTable2.ConstantHashValue(12) - 1) As Double
                For i = 1 To calc.FlagL
                    SplitByProportion(calc.ValuesR(i), calc.ValuesN(i), aod)
                    calc.ValuesO(i) = aod(1)
                    calc.ValuesP(i) = aod(2)
                    calc.ValuesO(0) += calc.ValuesO(i)
                    calc.ValuesP(0) += calc.ValuesP(i)
                Next i

            ' The proportion variants read GAPpType and SAPpType instead of the n-type patterns;
            ' this one takes the common stratum size from N0val(wmw.i6).
            Case ConstantTable2.ConstantHashValue(4)
                'Get group allocation ratio as a proportion
                us = ConstantTable2.ConstantHashValue(2)
                LoadByPattern(us, wmw.GAPpType, calc.FlagL, wmw.GAPval(wmw.i3), wmw.GAPStrata, calc.ValuesN)
                us = 1
                LoadByPattern(us, wmw.SAPpType, calc.FlagL, wmw.N0val(wmw.i6), wmw.NhStrata, calc.ValuesR)
                calc.ValuesO = New Double(calc.FlagL) {}
                calc.ValuesP = New Double(calc.FlagL) {}
                calc.ValuesQ = New Double(calc.FlagL) {}
                Dim vcr(ConstantTable2.ConstantHashValue(12) - 1) As Double
                For i = 1 To calc.FlagL
                    SplitByProportion(calc.ValuesR(i), calc.ValuesN(i), vcr)
                    calc.ValuesO(i) = vcr(1)
                    calc.ValuesP(i) = vcr(2)
                    calc.ValuesO(0) += calc.ValuesO(i)
                    calc.ValuesP(0) += calc.ValuesP(i)
                    calc.ValuesQ(i) = ConstantTable2.ConstantKeyValue(0)
                Next i
                ' As in the first branch, the total becomes the common size times the number of
                ' strata.
                calc.ValuesR(0) = wmw.N0val(wmw.i6) * calc.FlagL

            ' Same steps as the calc.N branch, but the overall total is Nval(wmw.i5).
            Case ConstantTable2.ConstantHashValue(4) + 1
                'Get the group allocation ratio
                us = ConstantTable2.ConstantHashValue(2)
                LoadByPattern(us, wmw.GAPpType, calc.FlagL, wmw.GAPval(wmw.i3), wmw.GAPStrata, calc.ValuesN)
                'Get the strata proportions
                us = 1
                LoadByPattern(us, wmw.SAPpType, calc.FlagL, wmw.Nval(wmw.i5), wmw.SAPStrata, calc.ValuesQ)
                calc.ValuesR = New Double(calc.FlagL) {}
                AllocateSampleSizes(calc.FlagL, wmw.Nval(wmw.i5), calc.ValuesQ, calc.ValuesR)
                calc.ValuesO = New Double(calc.FlagL) {}
                calc.ValuesP = New Double(calc.FlagL) {}
                Dim xuy(ConstantTable2.ConstantHashValue(12) - 1) As Double
                For i = 1 To calc.FlagL
                    SplitByProportion(calc.ValuesR(i), calc.ValuesN(i), xuy)
                    calc.ValuesO(i) = xuy(1)
                    calc.ValuesP(i) = xuy(2)
                    calc.ValuesO(0) += calc.ValuesO(i)
                    calc.ValuesP(0) += calc.ValuesP(i)
                Next i

            Case ConstantTable2.ConstantHashValue(4) + 2
                'Get the group allocation ratio
                us = ConstantTable2.ConstantHashValue(2)
                LoadByPattern(us, wmw.GAPpType, calc.FlagL, wmw.GAPval(wmw.i3), wmw.GAPStrata, calc.ValuesN)
                us = 1
                ' Sizes come from NhStrata or the key-49 default, and their sum becomes the total.
                ' Each share is the stratum's fraction of it, or the key-5 value when the total is
                ' not positive, so there is no division by zero.
                LoadByPattern(us, wmw.SAPpType, calc.FlagL, ConstantTable2.ConstantKeyValue(49), wmw.NhStrata, calc.ValuesR)
                calc.ValuesR(0) = ConstantTable2.ConstantKeyValue(5)
                For i = 1 To calc.FlagL
                    calc.ValuesR(0) += calc.ValuesR(i)
                Next i
                calc.ValuesQ = New Double(calc.FlagL) {}
                For i = 1 To calc.FlagL
                    If calc.ValuesR(0) > ConstantTable2.ConstantKeyValue(5) Then
                        calc.ValuesQ(i) = calc.ValuesR(i) / calc.ValuesR(0)
                    Else
                        calc.ValuesQ(i) = ConstantTable2.ConstantKeyValue(5)
                    End If
                Next i
                calc.ValuesO = New Double(calc.FlagL) {}
                calc.ValuesP = New Double(calc.FlagL) {}
                Dim xuy(ConstantTable2.ConstantHashValue(12) - 1) As Double
                For i = 1 To calc.FlagL
                    SplitByProportion(calc.ValuesR(i), calc.ValuesN(i), xuy)
                    calc.ValuesO(i) = xuy(1)
                    calc.ValuesP(i) = xuy(2)
                    calc.ValuesO(0) += calc.ValuesO(i)
                    calc.ValuesP(0) += calc.ValuesP(i)
                Next i

            ' Group sizes are given directly: N1 values fill ValuesO and N2 values fill ValuesP,
            ' and stratum size, ratio and share are derived from them.
            Case ConstantTable2.ConstantHashValue(3225), ConstantTable2.ConstantHashValue(3225) + 1,
                 ConstantTable2.ConstantHashValue(3143), ConstantTable2.ConstantHashValue(3143) + 1
                'Group sample sizes given directly
                us = 1
                LoadByPattern(us, calc.CountE, calc.FlagL, wmw.N1val(wmw.i7), wmw.N1Strata, calc.ValuesO)
                us = 1
                LoadByPattern(us, calc.CountF, calc.FlagL, wmw.N2val(wmw.i8), wmw.N2Strata, calc.ValuesP)
                calc.ValuesR = New Double(calc.FlagL) {}
                calc.ValuesQ = New Double(calc.FlagL) {}
                calc.ValuesN = New Double(calc.FlagL) {}
                calc.ValuesR(0) = ConstantTable2.ConstantKeyValue(5)
                For i = 1 To calc.FlagL
                    calc.ValuesR(i) = calc.ValuesO(i) + calc.ValuesP(i)
                    calc.ValuesR(0) += calc.ValuesR(i)
                    ' An empty stratum gets the key-5 value rather than a division by zero.
                    If calc.ValuesR(i) > ConstantTable2.ConstantKeyValue(5) Then
                        ' The ratio is the first group's fraction times the key-10 constant, the
                        ' inverse of the division by that constant in SplitByProportion. Both
                        ' paths therefore hold ratios on one scale. For example, groups of 30 and
                        ' 20 give a fraction of 0.6 before scaling.
                        calc.ValuesN(i) = calc.ValuesO(i) / calc.ValuesR(i) * ConstantTable2.ConstantKeyValue(10)
                    Else
                        calc.ValuesN(i) = ConstantTable2.ConstantKeyValue(5)
                    End If
                Next i
                For i = 1 To calc.FlagL
                    If calc.ValuesR(0) > ConstantTable2.ConstantKeyValue(5) Then
                        calc.ValuesQ(i) = calc.ValuesR(i) / calc.ValuesR(0)
                    Else
                        calc.ValuesQ(i) = ConstantTable2.ConstantKeyValue(5)
                    End If
                Next i
        End Select
    End Sub

    ''' <summary>
    ''' Reads how stratum sizes are given and stores the SAPType code that selects the branch in
    ''' LoadStrataArrays. For SolveFor 1, SAPpType chooses defaults, one proportion per set, one
    ''' size per set, or per-group sizes. For the other solve mode, SAPnType chooses defaults or one
    ''' proportion per set. A failed range check sets iError to 1, loads a message and returns at
    ''' once, leaving later sets and strata unfilled.
    ''' </summary>
    Private Sub ReadSampleSizeInputs(ByRef wmw As PowerTypes.StrataWMWType, ByRef panels() As PassStructures.PanelObjType)
        wmw.iError = 0
        wmw.iErrMsg = ""
        Dim i As Integer
        Dim j As Integer
        Dim n0 As Integer
        Dim n1 As Integer
        Dim n2 As Integer
        Dim n3 As Integer
        Dim Index, Idx As Integer
        Dim Temp As Double
        Select Case wmw.SolveFor
            Case 1
                Select Case wmw.SAPpType
                    Case 0 'set by input, no changes allowed
                        wmw.SAPType = ConstantTable2.ConstantHashValue(4)
                        For i = 1 To wmw.NumSets
                            wmw.SAPSet(i) = ConstantTable2.ConstantKeyValue(49)
                        Next i
                        For j = 1 To wmw.NumStrata
                            wmw.SAPStrata(j) = ConstantTable2.ConstantKeyValue(49)
                        Next j

                    Case 1 'one value per set, copied to each of its strata
                        wmw.SAPType = ConstantTable2.ConstantHashValue(3)
                        ' This input's panel rows start at hash key 191, so panel Index plus
                        ' SetRow(n1) holds the set's value.
                        Index = ConstantTable2.ConstantHashValue(191)
                        Idx = 0
                        For n1 = 1 To wmw.NumSets
                            n0 = wmw.SetRow(n1)
                            Temp = NumericHelpers.GetNumberNormalized(panels(Index + n0).ValueArray(0))
                            ' The value goes into SAPSet before the check, so a rejected value
                            ' stays there when the method returns.
                            wmw.SAPSet(n1) = Temp
                            If Temp <= ConstantTable2.ConstantKeyValue(5) Then
                                wmw.iError = 1
                                wmw.iErrMsg = StringTable.GetString(2313818)
                                Exit Sub
                            End If
                            ' Strata are laid out set by set, so Idx runs across all sets and
                            ' fills each set's SetNumStrata(n1) consecutive strata. For example,
                            ' sets with 2 and 3 strata fill strata 1–2 and then 3–5.
                            For i = 1 To wmw.SetNumStrata(n1)
                                Idx = Idx + 1
                                wmw.SAPStrata(Idx) = Temp
                            Next i
                        Next n1

                    Case 2 'varies by set, constant within a set
                        wmw.SAPType = ConstantTable2.ConstantHashValue(31)
                        Index = ConstantTable2.ConstantHashValue(316)
                        Idx = 0
                        For n1 = 1 To wmw.NumSets
                            n0 = wmw.SetRow(n1)
                            ' Fix truncates toward zero before the check, so 4.9 is stored and
                            ' validated as 4.
                            Temp = Fix(NumericHelpers.GetNumberNormalized(panels(Index + n0).ValueArray(0)))
                            wmw.NhSet(n1) = Temp
                            If Temp <= ConstantTable2.ConstantKeyValue(51) Then
                                wmw.iError = 1
                                wmw.iErrMsg = StringTable.GetString(2313901)
                                Exit Sub
                            End If
                            For i = 1 To wmw.SetNumStrata(n1)
                                Idx = Idx + 1
                                wmw.NhStrata(Idx) = Temp
                            Next i
                        Next n1

                    Case 3 'sample sizes given by group
                        ' n0 counts strata filled for group 1; group 2 counts with n1 or Idx,
                        ' depending on the branch.
                        n0 = 0
                        Select Case wmw.N1Type
                            Case 0 'set by input, no changes allowed
                                For i = 1 To wmw.NumSets
                                    wmw.N1Set(i) = ConstantTable2.ConstantKeyValue(49)
                                Next i
                                For j = 1 To wmw.NumStrata
                                    wmw.N1Strata(j) = ConstantTable2.ConstantKeyValue(49)
                                Next j
                                n1 = 0
                                ' Each pairing of the two group patterns gets its own SAPType
                                ' code: both defaults at hash 3225, defaults then per-set at hash
                                ' 1702, per-set then defaults at hash 3143, and both per-set at
                                ' hash 4534.
                                Select Case wmw.N2Type
                                    Case 0 'set by input, no changes allowed
                                        wmw.SAPType = ConstantTable2.ConstantHashValue(3225)
                                        For n2 = 1 To wmw.NumSets
                                            wmw.N2Set(n2) = ConstantTable2.ConstantKeyValue(49)
                                        Next n2
                                        For j = 1 To wmw.NumStrata
                                            wmw.N2Strata(j) = ConstantTable2.ConstantKeyValue(49)
                                        Next j

                                    Case 1 'by set, constant by strata
                                        wmw.SAPType = ConstantTable2.ConstantHashValue(1702)
                                        Index = ConstantTable2.ConstantHashValue(136)
                                        For n2 = 1 To wmw.NumSets
                                            n3 = wmw.SetRow(n2)
                                            Temp = Fix(NumericHelpers.GetNumberNormalized(panels(Index + n3).ValueArray(0)))
                                            ' Group sizes below the key-8 constant are rejected
                                            ' after truncation, and the value is stored only once
                                            ' it passes.
                                            If Temp < ConstantTable2.ConstantKeyValue(8) Then
                                                wmw.iError = 1
                                                wmw.iErrMsg = StringTable.GetString(2313953)
                                                Exit Sub
                                            End If
                                            wmw.N2Set(n2) = Temp
                                            For i = 1 To wmw.SetNumStrata(n2)
                                                n1 = n1 + 1
                                                wmw.N2Strata(n1) = Temp
                                            Next i
                                        Next n2
                                End Select

                            Case 1 'by set, constant by strata
                                ' Group 1 reads from the block at hash key 137 and group 2 from
                                ' hash key 136, each with its own message.
                                Index = ConstantTable2.ConstantHashValue(137)
                                For n2 = 1 To wmw.NumSets
                                    n3 = wmw.SetRow(n2)
                                    Temp = Fix(NumericHelpers.GetNumberNormalized(panels(Index + n3).ValueArray(0)))
                                    If Temp < ConstantTable2.ConstantKeyValue(8) Then
                                        wmw.iError = 1
                                        wmw.iErrMsg = StringTable.GetString(2314042)
                                        Exit Sub
                                    End If
                                    wmw.N1Set(n2) = Temp
                                    For i = 1 To wmw.SetNumStrata(n2)
                                        n0 = n0 + 1
                                        wmw.N1Strata(n0) = Temp
                                    Next i
                                Next n2

                                Idx = 0
                                Select Case wmw.N2Type
                                    Case 0 'set by input, no changes allowed
                                        wmw.SAPType = ConstantTable2.ConstantHashValue(3143)
                                        For n2 = 1 To wmw.NumSets
                                            wmw.N2Set(n2) = ConstantTable2.ConstantKeyValue(49)
                                        Next n2
                                        For j = 1 To wmw.NumStrata
                                            wmw.N2Strata(j) = ConstantTable2.ConstantKeyValue(49)
                                        Next j

                                    Case 1 'by set, constant by strata
                                        wmw.SAPType = ConstantTable2.ConstantHashValue(4534)
                                        Index = ConstantTable2.ConstantHashValue(136)
                                        For n2 = 1 To wmw.NumSets
                                            n3 = wmw.SetRow(n2)
                                            Temp = Fix(NumericHelpers.GetNumberNormalized(panels(Index + n3).ValueArray(0)))
                                            If Temp < ConstantTable2.ConstantKeyValue(8) Then
                                                wmw.iError = 1
                                                wmw.iErrMsg = StringTable.GetString(2313953)
                                                Exit Sub
                                            End If
                                            wmw.N2Set(n2) = Temp
                                            For i = 1 To wmw.SetNumStrata(n2)
                                                Idx = Idx + 1
                                                wmw.N2Strata(Idx) = Temp
                                            Next i
                                        Next n2
                                End Select
                        End Select
                End Select

            ' In the other solve mode, SAPType is set to the plain codes 0 and 1, which are the
            ' first two branches in LoadStrataArrays.
            Case ConstantTable2.ConstantHashValue(12)
                Select Case wmw.SAPnType
                    Case 0 'set by input, no changes allowed
                        wmw.SAPType = 0
                        For i = 1 To wmw.NumSets
                            wmw.SAPSet(i) = ConstantTable2.ConstantKeyValue(49)
                        Next i
                        For j = 1 To wmw.NumStrata
                            wmw.SAPStrata(j) = ConstantTable2.ConstantKeyValue(49)
                        Next j

                    Case 1 'one value per set, copied to each of its strata
                        wmw.SAPType = 1
                        ' Same per-set read as the SolveFor 1 case, but from the panel block at
                        ' hash key 398.
                        Index = ConstantTable2.ConstantHashValue(398)
                        Idx = 0
                        For n1 = 1 To wmw.NumSets
                            n0 = wmw.SetRow(n1)
                            Temp = NumericHelpers.GetNumberNormalized(panels(Index + n0).ValueArray(0))
                            wmw.SAPSet(n1) = Temp
                            If Temp <= ConstantTable2.ConstantKeyValue(5) Then
                                wmw.iError = 1
                                wmw.iErrMsg = StringTable.GetString(2313818)
                                Exit Sub
                            End If
                            For i = 1 To wmw.SetNumStrata(n1)
                                Idx = Idx + 1
                                wmw.SAPStrata(Idx) = Temp
                            Next i
                        Next n1
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Copies the allocation pattern for the solve mode into GAPType. It then fills GAPSet and
    ''' GAPStrata either with a default (key 6 for SolveFor 1, key 49 otherwise) or with one panel
    ''' value per set. A per-set value must lie strictly between the key-5 and key-10 constants; the
    ''' first set outside that range stops the method with iError set to 1.
    ''' </summary>
    Private Sub ReadGroupAllocationInputs(ByRef wmw As PowerTypes.StrataWMWType, ByRef panels() As PassStructures.PanelObjType)
        wmw.iError = 0
        wmw.iErrMsg = ""
        Dim n0 As Integer
        Dim Rk1 As Double
        Dim i As Integer
        Dim j As Integer
        Dim n1 As Integer
        Select Case wmw.SolveFor
            Case 1
                wmw.GAPType = wmw.GAPpType
                ' FCEZ is typed Object, so the panel index below is formed by late-bound addition.
                Dim FCEZ As Object = ConstantTable2.ConstantHashValue(306)     'Index will hold row
                Select Case wmw.GAPpType
                    Case 0
                        Dim esx As Double = ConstantTable2.ConstantKeyValue(6)
                        For i = 1 To wmw.NumSets
                            wmw.GAPSet(i) = esx
                        Next i
                        For j = 1 To wmw.NumStrata
                            wmw.GAPStrata(j) = esx
                        Next j
                        ' The default fill is complete, so the method returns before any panel is
                        ' read.
                        Exit Sub

                    Case 1
                        n0 = 0
                        For n1 = 1 To wmw.NumSets
                            i = wmw.SetRow(n1)
                            Rk1 = NumericHelpers.GetNumberNormalized(panels(FCEZ + i).ValueArray(0))
                            wmw.GAPSet(n1) = Rk1
                            ' Both bounds are exclusive, and the value is written to GAPSet before
                            ' the check, so a rejected value remains there.
                            If Rk1 <= ConstantTable2.ConstantKeyValue(5) Or Rk1 >= ConstantTable2.ConstantKeyValue(10) Then
                                wmw.iError = 1
                                wmw.iErrMsg = StringTable.GetString(2312320)
                                Exit Sub
                            End If
                            For j = 1 To wmw.SetNumStrata(n1)
                                n0 += 1
                                wmw.GAPStrata(n0) = Rk1
                            Next j
                        Next n1
                End Select

            Case ConstantTable2.ConstantHashValue(12)
                wmw.GAPType = wmw.GAPnType
                Dim Index As Object = ConstantTable2.ConstantHashValue(657)
                Select Case wmw.GAPnType
                    Case 0
                        Dim esx As Double = ConstantTable2.ConstantKeyValue(49)
                        For i = 1 To wmw.NumSets
                            wmw.GAPSet(i) = esx
                        Next i
                        For j = 1 To wmw.NumStrata
                            wmw.GAPStrata(j) = esx
                        Next j
                        Exit Sub

                    Case 1
                        n0 = 0
                        For n1 = 1 To wmw.NumSets
                            i = wmw.SetRow(n1)
                            Rk1 = NumericHelpers.GetNumberNormalized(panels(Index + i).ValueArray(0))
                            wmw.GAPSet(n1) = Rk1
                            If Rk1 <= ConstantTable2.ConstantKeyValue(5) Or Rk1 >= ConstantTable2.ConstantKeyValue(10) Then
                                wmw.iError = 1
                                wmw.iErrMsg = StringTable.GetString(2312320)
                                Exit Sub
                            End If
                            For j = 1 To wmw.SetNumStrata(n1)
                                n0 += 1
                                wmw.GAPStrata(n0) = Rk1
                            Next j
                        Next n1
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Fills P1Set and P1Strata, which LoadStrataArrays loads into ValuesM, either with the key-49
    ''' default or with one value per set from the panel block at hash key 158. Each per-set value
    ''' must lie strictly between the key-5 and key-0 constants.
    ''' </summary>
    Private Sub ReadProportionInputs(ByRef wmw As PowerTypes.StrataWMWType, ByRef panels() As PassStructures.PanelObjType)
        Dim i As Integer
        Dim j As Integer
        'Get the prob of effect having same direction
        Dim Index As Integer = ConstantTable2.ConstantHashValue(158)
        wmw.iError = 0
        wmw.iErrMsg = ""
        Select Case wmw.P1Type
            Case 0
                Dim esx As Double = ConstantTable2.ConstantKeyValue(49)
                For j = 1 To wmw.NumSets
                    wmw.P1Set(j) = esx
                Next j
                For j = 1 To wmw.NumStrata
                    wmw.P1Strata(j) = esx
                Next j
                Exit Sub

            Case 1
                Dim n0 As Integer = 0
                For n1 As Integer = 1 To wmw.NumSets
                    i = wmw.SetRow(n1)
                    Dim esx As Double
                    esx = NumericHelpers.GetNumberNormalized(panels(Index + i).ValueArray(0))
                    wmw.P1Set(n1) = esx
                    If esx <= ConstantTable2.ConstantKeyValue(5) Or esx >= ConstantTable2.ConstantKeyValue(0) Then
                        wmw.iError = 1
                        wmw.iErrMsg = StringTable.GetString(2312575)
                        Exit Sub
                    End If
                    For j = 1 To wmw.SetNumStrata(n1)
                        n0 += 1
                        wmw.P1Strata(n0) = esx
                    Next j
                Next n1
        End Select
    End Sub

    ''' <summary>
    ''' Replaces values with a new array of count plus one slots, slot 0 included, each set to the
    ''' key-5 value; ReDim without Preserve drops the old contents.
    ''' </summary>
    Private Sub ClearArray(ByVal count As Integer, ByRef values() As Double)

        ReDim values(count)

        For c As Integer = 0 To count
            values(c) = ConstantTable2.ConstantKeyValue(5)
        Next c

    End Sub

    ''' <summary>
    ''' Splits a total into two group counts by largest remainder. The first share is ratio over the
    ''' key-10 constant and the second gets the rest. Each target is rounded down, and leftover
    ''' units go to the group with the larger fractional part. total is an Integer, so a Double
    ''' argument is rounded on entry. For example, if total is 7 and the shares are 0.5 each, the
    ''' targets 3.5 and 3.5 floor to 3 and 3, and the spare unit goes to group 1.
    ''' </summary>
    Private Sub SplitByProportion(ByRef total As Integer, ByRef ratio As Double, ByRef counts() As Double)

        Dim groups As Integer = ConstantTable2.ConstantHashValue(2)

        Dim share(ConstantTable2.ConstantHashValue(12) - 1) As Double
        share(1) = ratio / ConstantTable2.ConstantKeyValue(10)
        share(2) = ConstantTable2.ConstantKeyValue(0) - share(1)

        Dim target(ConstantTable2.ConstantHashValue(12) - 1) As Double
        target(1) = total * share(1)
        target(2) = total - target(1)

        Dim whole(groups) As Double
        Dim allocated As Double = ConstantTable2.ConstantKeyValue(5)

        For g As Integer = 1 To groups
            whole(g) = Int(target(g))
            allocated += whole(g)
        Next g

        ' The number of leftover units is total minus the floors. Because target(2) is total minus
        ' target(1), this is at most one.
        For k As Integer = 1 To CInt(total - allocated)

            ' largest starts at minus groups, below any remainder, which is never negative, so the
            ' first group always sets the first candidate.
            Dim largest As Double = -groups
            Dim best As Integer = 0

            For g As Integer = 1 To groups

                Dim remainder As Double = target(g) - whole(g)

                ' The strict comparison keeps the lower group when remainders are equal.
                If remainder > largest Then

                    largest = remainder
                    best = g

                End If

            Next g

            ' If no group was picked, the unit goes to group 1.
            If best > 0 Then
                whole(best) += ConstantTable2.ConstantKeyValue(0)
            Else
                whole(1) += ConstantTable2.ConstantKeyValue(0)
            End If

        Next k

        ReDim counts(groups)

        allocated = ConstantTable2.ConstantKeyValue(5)

        ' The whole counts are copied into the redimensioned output; slot 0 keeps its default.
        For g As Integer = 1 To groups
            allocated += whole(g)
            counts(g) = whole(g)
        Next g

        ' A group left at the empty value then borrows one unit from the other group.
        FillEmptyCells(groups, counts)

    End Sub

    ''' <summary>
    ''' Moves one unit into each cell equal to the key-5 value, taking it from another cell. The
    ''' donor must exceed the key-0 value and have the fewest moves so far, and among those it must
    ''' be the largest. Moves are counted in used for both donor and receiver. A cell with no
    ''' qualifying donor is left as it is.
    ''' </summary>
    Private Sub FillEmptyCells(ByVal count As Integer, ByRef values() As Double)

        Dim used(count) As Integer
        Dim least As Integer
        Dim donor As Integer
        Dim largest As Double

        For f As Integer = 1 To count

            If values(f) = ConstantTable2.ConstantKeyValue(5) Then

                ' least starts at the hash-541 value, and the scan lowers it to the smallest move
                ' count over all cells, the receiving cell included.
                least = ConstantTable2.ConstantHashValue(541)

                For m As Integer = 1 To count
                    If used(m) < least Then
                        least = used(m)
                    End If
                Next m

                donor = 0
                largest = ConstantTable2.ConstantKeyValue(5)

                For r As Integer = 1 To count
                    If r <> f Then
                        ' Strict greater-than keeps the lowest index among donors of equal size.
                        If (values(r) > largest And values(r) > ConstantTable2.ConstantKeyValue(0)) AndAlso used(r) = least Then
                            donor = r
                            largest = values(r)
                        End If
                    End If
                Next r

                If donor > 0 Then
                    values(f) += ConstantTable2.ConstantKeyValue(0)
                    values(donor) -= ConstantTable2.ConstantKeyValue(0)
                    used(donor) += 1
                    used(f) += 1
                End If

            End If

        Next f

    End Sub

    ''' <summary>
    ''' Rebuilds result with slots 0 through count. Pattern 0 gives every stratum the single value,
    ''' and patterns 1 and 2 copy source(1..count); any other pattern leaves the strata at zero from
    ''' the ReDim. For a positive mode, slot 0 adds the stratum values to the key-5 start, and mode
    ''' 2 then divides by count to give a mean. For example, mode 1, pattern 0, value 50 and count 4
    ''' store 50 four times and add 200 to slot 0.
    ''' </summary>
    Private Sub LoadByPattern(ByRef mode As Integer, ByRef pattern As Integer, ByRef count As Integer, ByRef value As Double, ByRef source() As Double, ByRef result() As Double)

        ReDim result(count)

        result(0) = ConstantTable2.ConstantKeyValue(5)

        Select Case pattern
            Case 0
                For k As Integer = 1 To count
                    result(k) = value
                    If mode > 0 Then
                        result(0) = result(0) + result(k)
                    End If
                Next k
            Case 1, 2
                For r As Integer = 1 To count
                    result(r) = source(r)
                    If mode > 0 Then
                        result(0) = result(0) + result(r)
                    End If
                Next r
        End Select

        Select Case mode
            Case 0, 1
            Case 2
                result(0) = result(0) / count
        End Select

    End Sub

    Private Enum StrataSlotKind As Integer
        FirstSlot = 0
        SecondSlot = 1
        ThirdSlot = 2
        NSlot = 3
        FourthSlot = 4
        N1Slot = 5
        SixthSlot = 6
        SeventhSlot = 7
        EighthSlot = 8
    End Enum

    ''' <summary>
    ''' Splits total into count stratum sizes, sizes(1..count), in proportion to the shares
    ''' proportions(1..count) (percentages or fractions: they are divided by their sum). Each size is
    ''' rounded down and the units left over go one at a time to the stratum furthest below its exact
    ''' share, so the sizes add back to total. Shares summing to zero give equal strata.
    ''' </summary>
    Private Sub AllocateSampleSizes(ByVal count As Integer, ByVal total As Double, ByRef proportions() As Double, ByRef sizes() As Double)
        Dim i As Integer
        Dim shareSum As Double = 0.0
        Dim exact(count) As Double
        Dim assigned As Double = 0.0
        ' The exact array is sized before this check; when count is below one, nothing is written.
        If count < 1 Then Exit Sub
        ' Grows sizes while keeping its existing entries, slot 0 included, which this method never
        ' writes.
        If sizes Is Nothing OrElse sizes.GetUpperBound(0) < count Then ReDim Preserve sizes(count)
        For i = 1 To count
            shareSum += proportions(i)
        Next i
        For i = 1 To count
            ' A share sum that is not above zero splits total evenly among the strata.
            If shareSum > 0.0 Then exact(i) = total * proportions(i) / shareSum Else exact(i) = total / count
            sizes(i) = Math.Floor(exact(i))
            assigned += sizes(i)
        Next i
        ' Units are added until the count reaches total rounded to a whole number. For example,
        ' count 3, total 10 and equal shares give exact 3.33 each, floors 3, 3, 3 and assigned 9.
        ' One pass gives the unit to stratum 1, because only a strictly larger gap moves best,
        ' which ends at 4, 3, 3.
        Do While assigned < Math.Round(total)
            Dim best As Integer = 1
            For i = 2 To count
                If exact(i) - sizes(i) > exact(best) - sizes(best) Then best = i
            Next i
            sizes(best) += 1.0
            assigned += 1.0
        Loop
    End Sub

End Module
