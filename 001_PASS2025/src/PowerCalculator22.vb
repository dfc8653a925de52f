''' <summary>
''' Turns one stored case of power inputs into per-group power values, each group compared against
''' group 1. Sorted_2Mean_Eq copies one column of the VVs table into the Prop record and writes the
''' derived P0 back into that column. The two Print_2Mean routines flatten the per-set values (PSet,
''' MSet, NGroups) into per-group arrays and derive an adjusted alpha and a critical value. They
''' then get boundary roots and two standard errors from TrialPowerCalculator to form beta and
''' power. Print_2Mean_N covers every group, while Print_2Mean_Eq covers one index and relies on
''' arrays sized earlier; FindMinimum and NextTrialValue are small helpers for scanning results and
''' stepping a trial value between bounds.
''' </summary>
Module PowerCalculator22
    '================================================================================================================
    Private Sub Sorted_2Mean_Eq(ByRef FirstOne As Integer, ByRef LastOne As Integer, ByRef i As Integer, ByRef Gam1 As Double, ByRef Gam2 As Double, ByRef Prop As PowerTypes.MCcntlPropDetailType, ByRef VVs As Double(,))
        '---------------------------------------------------------------------------------
        ' Reads Power Calculation Data to Array
        '---------------------------------------------------------------------------------
        Dim j As Integer
        Dim k As Integer

        '     Shift Data to same column for sorting
        '     Get rid of double subscripted variables
        FirstOne = 0
        LastOne = 0
        Gam1 = ConstantTable2.ConstantKeyValue(9)
        Gam2 = ConstantTable2.ConstantKeyValue(9)
        With Prop
            ' Column i of VVs holds one case: rows 1 to 4 are fixed positions, while the later
            ' rows are found through ConstantHashValue keys, so that table sets the row layout.
            .Power = VVs(1, i)
            .Alpha = VVs(2, i)
            .KTot = VVs(3, i)
            ' KTot and N are both read from row 3, and NBase below just mirrors KBase.
            .N = VVs(3, i)
            .KBase = VVs(4, i)
            .NBase = .KBase
            .VE0 = VVs(ConstantTable2.ConstantHashValue(121), i)
            .M = VVs(ConstantTable2.ConstantHashValue(26), i)
            .ICC = VVs(ConstantTable2.ConstantHashValue(68), i)
            .COV = VVs(ConstantTable2.ConstantHashValue(64), i)
            ' ReDim without Preserve gives fresh zero-filled arrays with upper bound MaxSets, so
            ' MaxSets must be at least 5 or the PSet(5) reads below fail.
            ReDim .PSet(.MaxSets)
            ReDim .VEi(.MaxSets)
            ReDim .Ratio(.MaxSets)
            j = Prop.MaxSets
            k = 5
            Do While k <= j
                .PSet(k) = VVs(k, i)
                ' PSet(5) is filled on the first pass (k = 5) before this test, so every Ratio is
                ' taken against set 5. When PSet(5) is not above table constant 5, the Ratio
                ' entries stay at zero and VEi gets table constant 0 minus zero.
                If .PSet(5) > ConstantTable2.ConstantKeyValue(5) Then
                    .Ratio(k) = .PSet(k) / .PSet(5)
                End If
                .VEi(k) = ConstantTable2.ConstantKeyValue(0) - .Ratio(k)
                k += 1
            Loop
            ' P0 scales the set 5 value by table constant 0 minus VE0, and the next step stores it
            ' back in the same VVs column so later readers of that row see it.
            .P0 = (ConstantTable2.ConstantKeyValue(0) - .VE0) * .PSet(5)
        End With
        VVs(ConstantTable2.ConstantHashValue(113), i) = Prop.P0
    End Sub
    '================================================================================================================
    Private Sub Print_2Mean_N(ByRef Cntl As PowerTypes.MCcntlPropType, ByRef Prop As PowerTypes.MCcntlPropDetailType)
        '---------------------------------------------------------------------------------
        ' Calculates Power per Array Sort
        '---------------------------------------------------------------------------------
        Dim J As Integer
        Dim JJ As Integer
        Dim L As Integer
        Dim K As Integer
        Dim K1 As Integer
        Dim Iter As Integer
        Dim i As Double
        Dim a As Double, c As Double, d As Double, e As Double, n1 As Double, n As Double, P1 As Double, P As Double, z As Double
        Dim sdLo As Double, sdNull As Double, lo As Double, hi As Double

        ' NBase is reset from KBase before ComputeNiDistribution is called with start index 5, and
        ' the Ki loop below reads Ni only after that call.
        Prop.NBase = Prop.KBase
        ButtonSetLoader.ComputeNiDistribution(5, Prop)
        With Prop
            ' Redefine KTot to be summed Ki
            .KTot = ConstantTable2.ConstantKeyValue(5)
            ReDim .Ki(.NumGroups)
            ReDim .VEi(.NumGroups)
            For K = 1 To .NumGroups
                .Ki(K) = .Ni(K)
                .KTot = .KTot + .Ki(K)
            Next K
            ' Entry 0 is an empty string and label lookups use JJ + 1, so set 5 takes entry 1;
            ' with twelve entries the set loop can reach at most K = 15 before the lookup runs
            ' past the end.
            Dim Setlabels = {"", StringTable.GetString(200962), StringTable.GetString(201234), StringTable.GetString(222212), StringTable.GetString(222320), StringTable.GetString(222362), StringTable.GetString(222366), StringTable.GetString(216880), StringTable.GetString(216872), StringTable.GetString(216876), StringTable.GetString(213197), StringTable.GetString(213457)}
            J = 0
            ReDim .P(.NumGroups)
            ReDim .Mi(.NumGroups)
            ReDim .NSi(.NumGroups)
            ReDim .Gcnt(.NumGroups)
            ReDim .SetLab(.NumGroups)
            ' JJ counts sets from zero while J counts flattened groups from 1; the total of
            ' NGroups over sets 5 to MaxSets must not exceed NumGroups, or the per-group arrays
            ' overflow.
            JJ = -1
            .NSi(0) = ConstantTable2.ConstantKeyValue(5)
            K1 = .MaxSets
            ' For example, NGroups(5) = 1 and NGroups(6) = 2 give J = 1, 2, 3 with P = PSet(5),
            ' PSet(6), PSet(6), labels entry 1, entry 2 & "1", entry 2 & "2", and Gcnt 2 for both
            ' groups of set 6.
            For K = 5 To K1
                JJ = JJ + 1
                ' MultipleTreatmentSets is only incremented here and never reset, so it counts
                ' sets with more than one group on top of whatever value Prop already held.
                If .NGroups(K) > 1 Then Prop.MultipleTreatmentSets = Prop.MultipleTreatmentSets + 1
                For L = 1 To .NGroups(K)
                    J += 1
                    .P(J) = .PSet(K)
                    ' Group 1 is the first group of set 5. VEi for each group is table constant 0
                    ' minus its P relative to P(1), and stays at zero when P(1) is not above table
                    ' constant 5.
                    If .P(1) > ConstantTable2.ConstantKeyValue(5) Then
                        .VEi(J) = ConstantTable2.ConstantKeyValue(0) - .P(J) / .P(1)
                    End If
                    .Mi(J) = .MSet(K)
                    ' A set whose MSet equals table constant 49 takes the common M instead; NSi(J)
                    ' is that size times Ki(J), and NSi(0) totals all groups.
                    If .Mi(J) = ConstantTable2.ConstantKeyValue(49) Then .Mi(J) = .M
                    .NSi(J) = .Mi(J) * .Ki(J)
                    .NSi(0) = .NSi(0) + .NSi(J)
                    .SetLab(J) = Setlabels(JJ + 1)
                    If .NGroups(K) > 1 Then .SetLab(J) = .SetLab(J) & L.ToString
                    .Gcnt(J) = .NGroups(K)
                Next L
            Next K
            ReDim .PowerCalc(.NumGroups)

            ' Case 1 divides alpha by the number of comparisons against group 1, e.g. Alpha 0.05
            ' with NumGroups 3 gives 0.025; any other option value leaves Cntl.AdjAlpha as it was.
            Select Case Cntl.BonferroniOption
                Case 0 : Cntl.AdjAlpha = Prop.Alpha
                Case 1 : Cntl.AdjAlpha = Prop.Alpha / (Prop.NumGroups - 1)
                Case 2 : Cntl.AdjAlpha = Prop.Alpha / Cntl.BonferroniValue
            End Select
            Prop.AdjAlpha = Cntl.AdjAlpha
            ' Case 3 splits AdjAlpha over Sides, e.g. 0.025 over 2 gives 0.0125; an AltHypo
            ' outside 1 to 3 leaves i at its initial zero.
            Select Case Cntl.AltHypo
                Case 1 : i = Prop.AdjAlpha
                Case 2 : i = ConstantTable2.ConstantKeyValue(0) - Prop.AdjAlpha
                Case 3 : i = Prop.AdjAlpha / Prop.Sides
            End Select
            a = ApproximationMath.StandardNormalQuantile(i)
            ' Taking the absolute value makes the critical value positive whichever tail the
            ' quantile came from.
            a = Math.Abs(a)

            ' Each group from 2 on is compared only against group 1.
            For K = 2 To .NumGroups
                P1 = .P(1)
                P = .P(K)
                ' When COV equals table constant 5, both groups share one factor built from M and
                ' ICC. Otherwise each factor first inflates M by COV squared times (Ki minus table
                ' constant 0) over Ki for its own group: group K for n1 and group 1 for n.
                If .COV = ConstantTable2.ConstantKeyValue(5) Then
                    n1 = ConstantTable2.ConstantKeyValue(0) + (.M - ConstantTable2.ConstantKeyValue(0)) * .ICC
                    n = ConstantTable2.ConstantKeyValue(0) + (.M - ConstantTable2.ConstantKeyValue(0)) * .ICC
                Else
                    n1 = ConstantTable2.ConstantKeyValue(0) + ((.COV * .COV * (.Ki(K) - ConstantTable2.ConstantKeyValue(0)) / .Ki(K) + ConstantTable2.ConstantKeyValue(0)) * .M - ConstantTable2.ConstantKeyValue(0)) * .ICC
                    n = ConstantTable2.ConstantKeyValue(0) + ((.COV * .COV * (.Ki(1) - ConstantTable2.ConstantKeyValue(0)) / .Ki(1) + ConstantTable2.ConstantKeyValue(0)) * .M - ConstantTable2.ConstantKeyValue(0)) * .ICC
                End If

                ' d and e are the group 1 and group K totals divided by their factors.
                d = .NSi(1) / n
                e = .NSi(K) / n1
                ' z is only updated when P1 is above table constant 5; otherwise it keeps its
                ' value from the previous group, or zero on the first group.
                If P1 > ConstantTable2.ConstantKeyValue(5) Then z = .P0 / P1
                ' Iter is reset before each SolveBoundaryRoots call, which returns lo and hi
                ' through its ByRef arguments for the standard error at those roots; sdNull is
                ' taken at the raw P and P1.
                Iter = 1
                TrialPowerCalculator.SolveBoundaryRoots(Iter, e, d, P, P1, z, lo, hi)
                sdLo = TrialPowerCalculator.ComputeStandardError(lo, hi, e, d, z)
                sdNull = TrialPowerCalculator.ComputeStandardError(P, P1, e, d, z)
                c = P - P1 * z
                ' Beta is the normal CDF of (P - P1*z + a*sdLo)/sdNull, and power is table
                ' constant 0 minus beta. Cntl.T(WhichTest) is overwritten on each pass so it ends
                ' with the last group, while PowerCalc(K) keeps every group's result.
                Cntl.T(Cntl.WhichTest).BetaTrial = ApproximationMath.StandardNormalCdf((c + a * sdLo) / sdNull)
                Cntl.T(Cntl.WhichTest).PowerTrial = ConstantTable2.ConstantKeyValue(0) - Cntl.T(Cntl.WhichTest).BetaTrial
                .PowerCalc(K) = Cntl.T(Cntl.WhichTest).PowerTrial
            Next K
        End With
    End Sub
    '================================================================================================================
    Private Sub Print_2Mean_Eq(ByRef idx As Integer, ByRef Cntl As PowerTypes.MCcntlPropType, ByRef Prop As PowerTypes.MCcntlPropDetailType)
        '---------------------------------------------------------------------------------
        ' Calculates Power per Array Sort
        '---------------------------------------------------------------------------------
        Dim i As Double
        Dim a As Double, c As Double, d As Double, e As Double, n1 As Double, n As Double, P1 As Double, P As Double, z As Double
        Dim sdLo As Double, sdNull As Double, lo As Double, hi As Double
        Dim K As Integer
        Dim K1 As Integer
        Dim JJ As Integer
        Dim L As Integer
        Dim J As Integer
        Dim Iter As Integer

        ' Unlike Print_2Mean_N, no ComputeNiDistribution call is made and PowerCalc is not resized
        ' here. Ni and PowerCalc must therefore already hold NumGroups entries, and idx must index
        ' into them.
        With Prop
            ' Redefine KTot to be summed Ki
            .KTot = ConstantTable2.ConstantKeyValue(5)
            ReDim .Ki(.NumGroups)
            For K = 1 To .NumGroups
                .Ki(K) = .Ni(K)
                .KTot = .KTot + .Ki(K)
            Next K
            ' Same layout as in Print_2Mean_N with a different string set: entry 0 is empty and
            ' set K uses entry K - 4.
            Dim Setlabels = {"", StringTable.GetString(213634), StringTable.GetString(220031), StringTable.GetString(240902), StringTable.GetString(241004), StringTable.GetString(241006), StringTable.GetString(238597), StringTable.GetString(238699), StringTable.GetString(238781), StringTable.GetString(238728), StringTable.GetString(238720), StringTable.GetString(238722)}
            J = 0
            ReDim .P(.NumGroups)
            ReDim .VEi(.NumGroups)
            ReDim .Mi(.NumGroups)
            ReDim .NSi(.NumGroups)
            ReDim .Gcnt(.NumGroups)
            ReDim .SetLab(.NumGroups)
            JJ = -1
            .NSi(0) = ConstantTable2.ConstantKeyValue(5)
            K1 = .MaxSets
            For K = 5 To K1
                JJ = JJ + 1
                ' The set expansion repeats Print_2Mean_N, including the MultipleTreatmentSets
                ' increment, so each call adds to that count again.
                If .NGroups(K) > 1 Then Prop.MultipleTreatmentSets = Prop.MultipleTreatmentSets + 1
                For L = 1 To .NGroups(K)
                    J += 1
                    .P(J) = .PSet(K)
                    If .P(1) > ConstantTable2.ConstantKeyValue(5) Then
                        .VEi(J) = ConstantTable2.ConstantKeyValue(0) - .P(J) / .P(1)
                    End If
                    .Mi(J) = .MSet(K)
                    If .Mi(J) = ConstantTable2.ConstantKeyValue(49) Then .Mi(J) = .M
                    .NSi(J) = .Mi(J) * .Ki(J)
                    .NSi(0) = .NSi(0) + .NSi(J)
                    .SetLab(J) = Setlabels(JJ + 1)
                    If .NGroups(K) > 1 Then .SetLab(J) = .SetLab(J) & L.ToString
                    .Gcnt(J) = .NGroups(K)
                Next L
            Next K

            Select Case Cntl.BonferroniOption
                Case 0 : Cntl.AdjAlpha = Prop.Alpha
                Case 1 : Cntl.AdjAlpha = Prop.Alpha / (Prop.NumGroups - 1)
                Case 2 : Cntl.AdjAlpha = Prop.Alpha / Cntl.BonferroniValue
            End Select
            Prop.AdjAlpha = Cntl.AdjAlpha
            Select Case Cntl.AltHypo
                Case 1 : i = Prop.AdjAlpha
                Case 2 : i = ConstantTable2.ConstantKeyValue(0) - Prop.AdjAlpha
                Case 3 : i = Prop.AdjAlpha / Prop.Sides
            End Select
            a = ApproximationMath.StandardNormalQuantile(i)
            a = Math.Abs(a)

            ' Only the single group idx is compared against group 1, using the same factor, z and
            ' boundary steps as the per-group loop in Print_2Mean_N.
            P1 = .P(1)
            P = .P(idx)
            If .COV = ConstantTable2.ConstantKeyValue(5) Then
                n1 = ConstantTable2.ConstantKeyValue(0) + (.M - ConstantTable2.ConstantKeyValue(0)) * .ICC
                n = ConstantTable2.ConstantKeyValue(0) + (.M - ConstantTable2.ConstantKeyValue(0)) * .ICC
            Else
                n1 = ConstantTable2.ConstantKeyValue(0) + ((.COV * .COV * (.Ki(idx) - ConstantTable2.ConstantKeyValue(0)) / .Ki(idx) + ConstantTable2.ConstantKeyValue(0)) * .M - ConstantTable2.ConstantKeyValue(0)) * .ICC
                n = ConstantTable2.ConstantKeyValue(0) + ((.COV * .COV * (.Ki(1) - ConstantTable2.ConstantKeyValue(0)) / .Ki(1) + ConstantTable2.ConstantKeyValue(0)) * .M - ConstantTable2.ConstantKeyValue(0)) * .ICC
            End If

            d = .NSi(1) / n
            e = .NSi(idx) / n1
            ' If P1 is not above table constant 5, z stays at its initial zero here.
            If P1 > ConstantTable2.ConstantKeyValue(5) Then z = .P0 / P1
            Iter = 1
            TrialPowerCalculator.SolveBoundaryRoots(Iter, e, d, P, P1, z, lo, hi)
            sdLo = TrialPowerCalculator.ComputeStandardError(lo, hi, e, d, z)
            sdNull = TrialPowerCalculator.ComputeStandardError(P, P1, e, d, z)
            c = P - P1 * z
            Cntl.T(Cntl.WhichTest).BetaTrial = ApproximationMath.StandardNormalCdf((c + a * sdLo) / sdNull)
            Cntl.T(Cntl.WhichTest).PowerTrial = ConstantTable2.ConstantKeyValue(0) - Cntl.T(Cntl.WhichTest).BetaTrial
            ' Only PowerCalc(idx) is written; other entries keep their earlier values.
            .PowerCalc(idx) = Cntl.T(Cntl.WhichTest).PowerTrial
        End With
    End Sub
    '================================================================================================================
    Private Sub FindMinimum(ByRef Values As Double(), ByRef LastIndex As Integer, ByRef Tmin As Double)
        '---------------------------------------------------------------------------------
        ' Finds Min
        '---------------------------------------------------------------------------------
        Dim LastOne As Integer
        Dim K As Integer

        ' Tmin starts at table constant 0 and only indices 2 to LastIndex are scanned, so
        ' Values(0) and Values(1) are ignored. If LastIndex is below 2, or no scanned value is
        ' smaller, Tmin stays at that constant.
        Tmin = ConstantTable2.ConstantKeyValue(0)
        LastOne = LastIndex
        For K = 2 To LastOne
            If Values(K) < Tmin Then
                Tmin = Values(K)
            End If
        Next K
    End Sub
    '================================================================================================================
    Private Sub NextTrialValue(ByRef Iter As Integer, ByRef Lower As Double, ByRef Upper As Double, ByRef Trial As Double)
        '---------------------------------------------------------------------------------
        ' Picks the next trial value between the lower and upper bounds
        '---------------------------------------------------------------------------------
        Dim Count As Integer
        Dim Gap As Double

        ' Iter is advanced before the test, so the fixed start value, table constant 19, is
        ' returned only when Iter came in as 0.
        Iter = Iter + 1
        Count = Iter
        If Count = 1 Then
            Trial = ConstantTable2.ConstantKeyValue(19)
            Return
        End If
        Gap = Upper - Lower
        ' A gap not above table constant 0 collapses Lower onto Upper and replaces the gap with
        ' table constant 5, so the trial is then built from Upper.
        If Gap <= ConstantTable2.ConstantKeyValue(0) Then
            Lower = Upper
            Gap = ConstantTable2.ConstantKeyValue(5)
        End If
        ' Tiers are checked from constant 42 down through 44 and 46, each placing the trial at its
        ' own fraction of the gap above Lower; Fix truncates toward zero, so trials are whole
        ' numbers.
        If Gap > ConstantTable2.ConstantKeyValue(42) Then
            Trial = Fix(Lower + Gap * ConstantTable2.ConstantKeyValue(43))
        ElseIf Gap > ConstantTable2.ConstantKeyValue(44) Then
            Trial = Fix(Lower + Gap * ConstantTable2.ConstantKeyValue(45))
        ElseIf Gap > ConstantTable2.ConstantKeyValue(46) Then
            Trial = Fix(Lower + Gap * ConstantTable2.ConstantKeyValue(47))
        Else
            ' The narrowest gaps fall back to the sum of the bounds divided by table constant 8,
            ' truncated the same way.
            Trial = Fix((Lower + Upper) / ConstantTable2.ConstantKeyValue(8))
        End If
    End Sub

End Module
