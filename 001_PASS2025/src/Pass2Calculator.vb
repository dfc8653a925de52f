Module Pass2Calculator

    ''' <summary>
    ''' Maps named slots to grid row numbers. The members are declared out of numeric order.
    ''' </summary>
    Private Enum ValueSlot
        FirstSlot = 1
        SecondSlot = 2
        ThirdSlot = 3
        SlotTwentyTwo = 22
        Mean1 = 12
        Mean2 = 13
        SlotNine = 9
        SlotSixteen = 16
        SlotFour = 4
        SlotFive = 5
        SlotEleven = 11
        Difference0 = 6
        Difference1 = 10
        SlotSeven = 7
        SlotEight = 8
    End Enum

    ''' <summary>
    ''' Converts between a ratio and a value measured against scale, writing into whichever of ratio
    ''' or value the mode names. All parameters are ByRef, and a grid cell passed as ratio is
    ''' rewritten in place. Status is reset to hash(0) and only mode 0 changes it. In modes 0 and 2,
    ''' a direction other than hash(2) leaves the outputs untouched.
    ''' </summary>
    Private Sub ConvertParameter(ByRef mode As Integer, ByRef direction As Integer, ByRef ratio As Double, ByRef scale As Double, ByRef value As Double, ByRef status As Integer)
        Dim complement As Double

        status = ConstantTable2.ConstantHashValue(0)
        Select Case mode
            Case 0
                ' The key-9 marker in ratio is passed through to value unchanged, and no clamping
                ' or status change happens.
                If ratio = ConstantTable2.ConstantKeyValue(9) Then
                    value = ConstantTable2.ConstantKeyValue(9)
                    Return
                End If
                If direction = ConstantTable2.ConstantHashValue(2) Then
                    ' value = (key-0 constant − ratio) × scale.
                    complement = ConstantTable2.ConstantKeyValue(0) - ratio
                    value = complement * scale
                    ' Clamps value into a range. After clamping, ratio is solved back from the
                    ' clamped value, so the pair stays consistent, and status records which bound
                    ' was hit: hash(1) for low, hash(2) for high.
                    If value <= ConstantTable2.ConstantKeyValue(5) Then
                        value = ConstantTable2.ConstantKeyValue(29)
                        ratio = ConstantTable2.ConstantKeyValue(0) - value / scale
                        status = ConstantTable2.ConstantHashValue(1)
                    End If
                    ' This test runs after the lower clamp, on the possibly already clamped value.
                    If value >= ConstantTable2.ConstantKeyValue(0) Then
                        value = ConstantTable2.ConstantKeyValue(96)
                        ratio = ConstantTable2.ConstantKeyValue(0) - value / scale
                        status = ConstantTable2.ConstantHashValue(2)
                    End If
                End If

            ' Mode 1 copies ratio to value with no scaling or clamping.
            Case 1
                If ratio = ConstantTable2.ConstantKeyValue(9) Then
                    value = ConstantTable2.ConstantKeyValue(9)
                    Return
                End If
                If direction = ConstantTable2.ConstantHashValue(2) Then
                    value = ratio
                End If

            Case 2
                ' Here the marker is written to ratio, not to value or scale.
                If scale = ConstantTable2.ConstantKeyValue(9) Or value = ConstantTable2.ConstantKeyValue(9) Then
                    ratio = ConstantTable2.ConstantKeyValue(9)
                    Return
                End If
                If direction = ConstantTable2.ConstantHashValue(2) Then
                    ' When scale equals the key-5 constant, ratio gets the marker instead of a
                    ' quotient.
                    If scale = ConstantTable2.ConstantKeyValue(5) Then
                        ratio = ConstantTable2.ConstantKeyValue(9)
                    Else
                        ratio = value / scale
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Loads one grid column into p2Values for a single test, normalising and writing several cells
    ''' back. It then prepares cluster sizes for both groups, marks the current test active and
    ''' calls PowerCalculator13.ComputeZCrit on the filled record. The flags and both result outputs
    ''' are reset on every call.
    ''' </summary>
    Private Sub UpdateHypothesisParameters(ByRef firstFlag As Integer, ByRef secondFlag As Integer, ByRef column As Integer, ByRef lowerResult As Double, ByRef upperResult As Double, ByRef p2Values As PowerTypes.P2Type, ByRef grid As Double(,), ByRef passValues As PowerTypes.PassP2Type)
        Dim status As Integer
        Dim clusterFactor As Double
        Dim sizeFactor As Double
        Dim code1 As Integer
        Dim code2 As Integer

        firstFlag = ConstantTable2.ConstantHashValue(0)
        secondFlag = ConstantTable2.ConstantHashValue(0)

        p2Values.AltHypo = passValues.AltHypo
        p2Values.P2 = grid(ConstantTable2.ConstantHashValue(2), column)

        ' A marker in row hash(6) means no value was given, so row hash(6) defaults to P2 before
        ' it is converted.
        If grid(ConstantTable2.ConstantHashValue(6), column) = ConstantTable2.ConstantKeyValue(9) Then
            grid(ConstantTable2.ConstantHashValue(6), column) = p2Values.P2
        End If

        ' VEinput 0 converts the grid ratios in rows hash(1) and hash(6) to values through mode 0,
        ' which may clamp them and rewrite those grid cells. VEinput hash(1) copies them as values
        ' through mode 1. Both branches then run mode 2 to rebuild each Ratio as Value / P2. Any
        ' other VEinput skips all four conversions. code1 and code2 swap roles between calls, but
        ' the mode is always the first argument passed. Each call overwrites status, so only the
        ' last call's status remains.
        Select Case passValues.VEinput
            Case 0
                code1 = ConstantTable2.ConstantHashValue(0)
                code2 = ConstantTable2.ConstantHashValue(2)
                ConvertParameter(code1, code2, grid(ConstantTable2.ConstantHashValue(1), column), p2Values.P2, p2Values.P1H1.Value, status)
                code2 = ConstantTable2.ConstantHashValue(0)
                code1 = ConstantTable2.ConstantHashValue(2)
                ConvertParameter(code2, code1, grid(ConstantTable2.ConstantHashValue(6), column), p2Values.P2, p2Values.P1H0.Value, status)
                code1 = ConstantTable2.ConstantHashValue(2)
                code2 = ConstantTable2.ConstantHashValue(2)
                ConvertParameter(code1, code2, p2Values.P1H1.Ratio, p2Values.P2, p2Values.P1H1.Value, status)
                code2 = ConstantTable2.ConstantHashValue(2)
                code1 = ConstantTable2.ConstantHashValue(2)
                ConvertParameter(code2, code1, p2Values.P1H0.Ratio, p2Values.P2, p2Values.P1H0.Value, status)

            Case ConstantTable2.ConstantHashValue(1)
                code1 = ConstantTable2.ConstantHashValue(1)
                code2 = ConstantTable2.ConstantHashValue(2)
                ConvertParameter(code1, code2, grid(ConstantTable2.ConstantHashValue(1), column), p2Values.P2, p2Values.P1H1.Value, status)
                code2 = ConstantTable2.ConstantHashValue(1)
                code1 = ConstantTable2.ConstantHashValue(2)
                ConvertParameter(code2, code1, grid(ConstantTable2.ConstantHashValue(6), column), p2Values.P2, p2Values.P1H0.Value, status)
                code1 = ConstantTable2.ConstantHashValue(2)
                code2 = ConstantTable2.ConstantHashValue(2)
                ConvertParameter(code1, code2, p2Values.P1H1.Ratio, p2Values.P2, p2Values.P1H1.Value, status)
                code2 = ConstantTable2.ConstantHashValue(2)
                code1 = ConstantTable2.ConstantHashValue(2)
                ConvertParameter(code2, code1, p2Values.P1H0.Ratio, p2Values.P2, p2Values.P1H0.Value, status)
        End Select

        grid(ConstantTable2.ConstantHashValue(24), column) = p2Values.P1H1.Value
        ' The complement row is written only for a real ratio. With the marker, the previous
        ' contents of row hash(4) stay.
        If p2Values.P1H1.Ratio <> ConstantTable2.ConstantKeyValue(9) Then
            grid(ConstantTable2.ConstantHashValue(4), column) = ConstantTable2.ConstantKeyValue(0) - p2Values.P1H1.Ratio
        End If

        grid(ConstantTable2.ConstantHashValue(31), column) = p2Values.P1H0.Value
        If p2Values.P1H0.Ratio <> ConstantTable2.ConstantKeyValue(9) Then
            grid(ConstantTable2.ConstantHashValue(18), column) = ConstantTable2.ConstantKeyValue(0) - p2Values.P1H0.Ratio
        End If

        p2Values.CovM = grid(ConstantTable2.ConstantHashValue(3), column)
        p2Values.Alpha = grid(ConstantTable2.ConstantHashValue(12), column)
        p2Values.Beta = grid(ConstantTable2.ConstantHashValue(7), column)

        ' ICC is taken as an absolute value and replaced by the key-98 constant once it reaches
        ' the key-0 constant. It is written back so the grid shows the value actually used.
        p2Values.ICC = Math.Abs(grid(ConstantTable2.ConstantHashValue(26), column))
        If p2Values.ICC >= ConstantTable2.ConstantKeyValue(0) Then
            p2Values.ICC = ConstantTable2.ConstantKeyValue(98)
        End If
        grid(ConstantTable2.ConstantHashValue(26), column) = p2Values.ICC

        ' Group 1 uses fixed key-49 factors. Group 2 takes its factors from grid rows hash(41) and
        ' hash(120), so only group 2 can be scaled or overridden per column. Both groups share ICC
        ' and CovM.
        clusterFactor = ConstantTable2.ConstantKeyValue(49)
        sizeFactor = ConstantTable2.ConstantKeyValue(49)
        ComputeClusterSizes(grid(ConstantTable2.ConstantHashValue(15), column), clusterFactor, grid(ConstantTable2.ConstantHashValue(8), column), sizeFactor, p2Values.ICC, p2Values.CovM, p2Values.K1, p2Values.MM1, p2Values.N1, p2Values.M1)

        clusterFactor = grid(ConstantTable2.ConstantHashValue(41), column)
        sizeFactor = grid(ConstantTable2.ConstantHashValue(120), column)
        ComputeClusterSizes(grid(ConstantTable2.ConstantHashValue(68), column), clusterFactor, grid(ConstantTable2.ConstantHashValue(64), column), sizeFactor, p2Values.ICC, p2Values.CovM, p2Values.K2, p2Values.MM2, p2Values.N2, p2Values.M2)

        ' The test entry is set up before ComputeZCrit runs. The call must come after every
        ' p2Values field above has been filled.
        p2Values.Power = ConstantTable2.ConstantKeyValue(0) - p2Values.Beta
        passValues.T(passValues.WhichTest).Active = ConstantTable2.ConstantHashValue(1)
        passValues.T(passValues.WhichTest).ActAlpha = ConstantTable2.ConstantKeyValue(5)
        passValues.T(passValues.WhichTest).PowerTrial = ConstantTable2.ConstantKeyValue(5)
        PowerCalculator13.ComputeZCrit(p2Values)
        ' Both results start as the marker. Nothing in this routine computes them.
        lowerResult = ConstantTable2.ConstantKeyValue(9)
        upperResult = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Turns a cluster count and cluster size into a total and an effective sample size. totalSize
    ''' is clusters × clusterSize, and effectiveSize is totalSize divided by the design effect.
    ''' </summary>
    Private Sub ComputeClusterSizes(ByRef clusterInput As Double, ByRef clusterFactor As Double, ByRef sizeInput As Double, ByRef sizeFactor As Double, ByRef icc As Double, ByRef sizeCv As Double, ByRef clusters As Double, ByRef clusterSize As Double, ByRef totalSize As Double, ByRef effectiveSize As Double)
        Dim designEffect As Double

        ' Abs(Int(−x)) rounds a positive count up. For example, 2.3 becomes Int(−2.3) = −3, then
        ' 3, and 4 stays 4. A negative input becomes the absolute value of its rounded-down
        ' magnitude (−2.3 gives 2). Both results are then floored at the key-0 constant.
        clusters = Math.Abs(Int(-clusterInput))
        clusterSize = sizeInput
        If clusters < ConstantTable2.ConstantKeyValue(0) Then
            clusters = ConstantTable2.ConstantKeyValue(0)
        End If
        If clusterSize < ConstantTable2.ConstantKeyValue(0) Then
            clusterSize = ConstantTable2.ConstantKeyValue(0)
        End If

        ' A factor below the key-5 constant multiplies the base value. Any other factor replaces
        ' it outright, as its absolute value.
        If clusterFactor < ConstantTable2.ConstantKeyValue(5) Then
            clusters = Math.Abs(clusterFactor * clusters)
        Else
            clusters = Math.Abs(clusterFactor)
        End If

        If sizeFactor < ConstantTable2.ConstantKeyValue(5) Then
            clusterSize = Math.Abs(sizeFactor * clusterSize)
        Else
            clusterSize = Math.Abs(sizeFactor)
        End If

        ' With sizeCv equal to the key-5 constant, the design effect uses the plain cluster size.
        ' Otherwise the cluster size is first inflated by (sizeCv² × (clusters − key-0 constant) /
        ' clusters + key-0 constant) before the same ICC term is applied.
        If sizeCv = ConstantTable2.ConstantKeyValue(5) Then
            designEffect = ConstantTable2.ConstantKeyValue(0) + (clusterSize - ConstantTable2.ConstantKeyValue(0)) * icc
        Else
            designEffect = ConstantTable2.ConstantKeyValue(0) + ((sizeCv * sizeCv * (clusters - ConstantTable2.ConstantKeyValue(0)) / clusters + ConstantTable2.ConstantKeyValue(0)) * clusterSize - ConstantTable2.ConstantKeyValue(0)) * icc
        End If

        totalSize = clusters * clusterSize
        effectiveSize = totalSize / designEffect
    End Sub

    ''' <summary>
    ''' Fills the titles record from the string table according to report type and hypothesis
    ''' direction. Only T9 is cleared up front, so for a report type outside 0–3 the other fields
    ''' keep their previous contents. labels(labelIndex) must be a valid index for every handled
    ''' report type.
    ''' </summary>
    Private Sub BuildReportTitles(ByRef procedureName As String, ByRef reportType As Integer, ByRef direction As PASS_2025.Enums._AltHypoDirection2, ByRef labelIndex As Integer, ByRef unitFlag As Integer, ByRef labels As String(), ByRef titles As PowerTypes.PASSP2TitleType, Optional ByVal alternateTitle As Boolean = False)
        titles.T9 = ""
        Select Case reportType
            Case 0, 1
                titles.T1 = StringTable.GetString(911446)
                titles.T2 = StringTable.GetString(911425)
                titles.T3 = StringTable.GetString(908730)
                titles.T4 = StringTable.GetString(908925)
                titles.T5 = procedureName
                titles.T9 = StringTable.GetString(908899) & labels(labelIndex)
                ' unitFlag 0 picks one unit text for T7, and any other value picks the
                ' alternative.
                If unitFlag = 0 Then
                    titles.T7 = StringTable.GetString(948318)
                Else
                    titles.T7 = StringTable.GetString(908730)
                End If
                ' The direction is shifted by hash(1) and used to choose T6 and T8. T6 is T8's
                ' phrase with the label appended. An offset outside 0–4 leaves both fields
                ' unchanged.
                Select Case CInt(direction) - ConstantTable2.ConstantHashValue(1)
                    Case 0
                        titles.T6 = StringTable.GetString(948304) & titles.T7 & StringTable.GetString(948388) & titles.T7 & StringTable.GetString(948364) & labels(labelIndex)
                        titles.T8 = StringTable.GetString(948465) & titles.T7 & StringTable.GetString(948388) & titles.T7
                    Case 1
                        titles.T6 = StringTable.GetString(948446) & titles.T7 & StringTable.GetString(948541) & titles.T7 & StringTable.GetString(948364) & labels(labelIndex)
                        titles.T8 = StringTable.GetString(966564) & titles.T7 & StringTable.GetString(948541) & titles.T7
                    Case 2
                        titles.T6 = StringTable.GetString(948446) & titles.T7 & StringTable.GetString(948541) & titles.T7 & StringTable.GetString(966644) & titles.T7 & StringTable.GetString(948388) & titles.T7 & StringTable.GetString(948364) & labels(labelIndex)
                        titles.T8 = StringTable.GetString(966564) & titles.T7 & StringTable.GetString(948541) & titles.T7 & StringTable.GetString(966644) & titles.T7 & StringTable.GetString(948388) & titles.T7
                    ' Offset 4 describes two different quantities, so it replaces T7 and also sets
                    ' T7U for the second one.
                    Case 4
                        titles.T7 = StringTable.GetString(956676)
                        titles.T7U = StringTable.GetString(956861)
                        titles.T6 = StringTable.GetString(948446) & titles.T7 & StringTable.GetString(956799) & titles.T7U & StringTable.GetString(956753) & titles.T7 & StringTable.GetString(956751) & titles.T7U & StringTable.GetString(948364) & labels(labelIndex)
                        titles.T8 = StringTable.GetString(966564) & titles.T7 & StringTable.GetString(956799) & titles.T7U & StringTable.GetString(956753) & titles.T7 & StringTable.GetString(956751) & titles.T7U
                    Case 3
                        titles.T6 = StringTable.GetString(956850) & titles.T7 & StringTable.GetString(956831) & titles.T7 & StringTable.GetString(956921) & labels(labelIndex)
                        titles.T8 = StringTable.GetString(956873) & titles.T7 & StringTable.GetString(956831) & titles.T7
                End Select

            Case 2
                ' alternateTitle affects only T1, and only for report type 2.
                If alternateTitle Then
                    titles.T1 = StringTable.GetString(956980)
                Else
                    titles.T1 = StringTable.GetString(956969)
                End If
                titles.T2 = StringTable.GetString(956975)
                titles.T3 = StringTable.GetString(956967)
                titles.T4 = StringTable.GetString(956955)
                titles.T5 = procedureName
                titles.T9 = StringTable.GetString(908899) & labels(labelIndex)
                If unitFlag = 0 Then
                    titles.T7 = StringTable.GetString(956959)
                Else
                    titles.T7 = StringTable.GetString(956945)
                End If
                Select Case CInt(direction) - ConstantTable2.ConstantHashValue(1)
                    ' For offsets 0 and 1 in this report type, only T8 is set, and T6 keeps
                    ' whatever it held before.
                    Case 0
                        titles.T8 = StringTable.GetString(956929)
                    Case 1
                        titles.T8 = StringTable.GetString(956929)
                    Case 2
                        titles.T6 = StringTable.GetString(957080) & titles.T7 & StringTable.GetString(957262) & titles.T7 & StringTable.GetString(957407) & titles.T7 & StringTable.GetString(955879) & titles.T7 & StringTable.GetString(948364) & labels(labelIndex)
                        titles.T8 = StringTable.GetString(968414) & titles.T7 & StringTable.GetString(957262) & titles.T7 & StringTable.GetString(957407) & titles.T7 & StringTable.GetString(955879) & titles.T7
                    Case 4
                        titles.T7 = StringTable.GetString(968505)
                        titles.T7U = StringTable.GetString(968531)
                        titles.T6 = StringTable.GetString(957080) & titles.T7 & StringTable.GetString(968510) & titles.T7U & StringTable.GetString(956753) & titles.T7 & StringTable.GetString(968547) & titles.T7U & StringTable.GetString(948364) & labels(labelIndex)
                        titles.T8 = StringTable.GetString(968414) & titles.T7 & StringTable.GetString(968510) & titles.T7U & StringTable.GetString(956753) & titles.T7 & StringTable.GetString(968547) & titles.T7U
                    Case 3
                        titles.T6 = StringTable.GetString(968515) & titles.T7 & StringTable.GetString(968613) & titles.T7 & StringTable.GetString(948364) & labels(labelIndex)
                        titles.T8 = StringTable.GetString(968582) & titles.T7 & StringTable.GetString(968613) & titles.T7
                End Select

            ' Report type 3 follows the same layout as types 0 and 1, with its own strings.
            Case 3
                titles.T1 = StringTable.GetString(974841)
                titles.T2 = StringTable.GetString(974844)
                titles.T3 = StringTable.GetString(974829)
                titles.T4 = StringTable.GetString(972248)
                titles.T5 = procedureName
                titles.T9 = StringTable.GetString(908899) & labels(labelIndex)
                If unitFlag = 0 Then
                    titles.T7 = StringTable.GetString(956959)
                Else
                    titles.T7 = StringTable.GetString(974829)
                End If
                Select Case CInt(direction) - ConstantTable2.ConstantHashValue(1)
                    Case 0
                        titles.T6 = StringTable.GetString(972464) & titles.T7 & StringTable.GetString(972442) & titles.T7 & StringTable.GetString(948364) & labels(labelIndex)
                        titles.T8 = StringTable.GetString(972515) & titles.T7 & StringTable.GetString(972442) & titles.T7
                    Case 1
                        titles.T6 = StringTable.GetString(972581) & titles.T7 & StringTable.GetString(972630) & titles.T7 & StringTable.GetString(948364) & labels(labelIndex)
                        titles.T8 = StringTable.GetString(994486) & titles.T7 & StringTable.GetString(972630) & titles.T7
                    Case 2
                        titles.T6 = StringTable.GetString(972581) & titles.T7 & StringTable.GetString(972630) & titles.T7 & StringTable.GetString(994449) & titles.T7 & StringTable.GetString(972442) & titles.T7 & StringTable.GetString(948364) & labels(labelIndex)
                        titles.T8 = StringTable.GetString(994486) & titles.T7 & StringTable.GetString(972630) & titles.T7 & StringTable.GetString(994449) & titles.T7 & StringTable.GetString(972442) & titles.T7
                    Case 4
                        titles.T7 = StringTable.GetString(994733)
                        titles.T7U = StringTable.GetString(994895)
                        titles.T6 = StringTable.GetString(972581) & titles.T7 & StringTable.GetString(994986) & titles.T7U & StringTable.GetString(956753) & titles.T7 & StringTable.GetString(994964) & titles.T7U & StringTable.GetString(948364) & labels(labelIndex)
                        titles.T8 = StringTable.GetString(994486) & titles.T7 & StringTable.GetString(994986) & titles.T7U & StringTable.GetString(956753) & titles.T7 & StringTable.GetString(994964) & titles.T7U
                    Case 3
                        titles.T6 = StringTable.GetString(995095) & titles.T7 & StringTable.GetString(995245) & titles.T7 & StringTable.GetString(948364) & labels(labelIndex)
                        titles.T8 = StringTable.GetString(995205) & titles.T7 & StringTable.GetString(995245) & titles.T7
                End Select
        End Select
    End Sub

End Module
