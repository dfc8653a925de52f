''' <summary>
''' Rounds the two group sizes of a BADetailType record and computes trial power for two groups
''' described by h1 and h2. RoundSampleSizes resets the record's iteration fields and stores its N1
''' and N2 as they were on entry in row BAD.J of R. It then replaces N1 and N2 with rounded sizes
''' chosen by BAD.UseR and stores Alpha and Beta in the same row. ComputeHazardPower combines N1,
''' N2, the h, w, ATime and TTime fields and a Gamma solved from ATime and PR into expected event
''' counts, a standard error, and PowerTrial and BetaTrial. Both methods run their steps in Do loops
''' that act as state machines, each pass XORing a state variable with a ConstantTable2 entry to
''' pick the next Case.
''' </summary>
Module SampleSizeCalculator9
    ''' <summary>
    ''' N1 shares its value with One and Extra shares its value with Two, so those names compare
    ''' equal.
    ''' </summary>
    Private Enum ColumnKind
        Zero = 0
        One = 1
        Two = 2
        Three = 3
        Four = 4
        Group = 6
        N1 = 1
        Extra = 2
    End Enum

    Private Enum ResultSlot
        Zero = 0
        One = 1
        Three = 3
        Five = 5
        N1 = 7
        Eight = 8
        Nine = 9
        Ten = 10
        Eleven = 11
        Sixteen = 16
        Seventeen = 17
        Fifteen = 15
        Twelve = 12
        Thirteen = 13
        TwentyOne = 21
        TwentyTwo = 22
        TwentyThree = 23
        TwentyFour = 24
    End Enum

    ''' <summary>
    ''' Resets Finish, iter, Old1 and Old2 and sets Beta to ConstantKeyValue(0) minus Power. BAD.N1
    ''' and BAD.N2 are not touched until the state loop finishes, so the R row written inside it
    ''' keeps their entry values.
    ''' </summary>
    Private Sub RoundSampleSizes(ByRef BAD As AdjustmentModels.BADetailType, ByRef R As Double(,))
        Dim newN1 As Double, newN2 As Double
        Dim useR As Integer
        Dim scaled As Double
        Dim flowI As Integer, flowJ As Integer, flowK As Integer

        BAD.Finish = ConstantTable2.ConstantHashValue(0)

        ' State loop seeded from Support.ValueSource.SeedKey(89). It ends through Exit Do in case
        ' -141 or in one of the UseR branches; the Exit Do inside the nested loop leaves only that
        ' inner loop.
        flowI = Support.ValueSource.SeedKey(89)
        Do
            flowI = flowI Xor ConstantTable2.ConstantHashValue(59)
            Select Case flowI
                Case -149
                    BAD.Old1 = ConstantTable2.ConstantKeyValue(9)
                    flowI = -9
                Case -148
                    BAD.Beta = ConstantTable2.ConstantKeyValue(0) - BAD.Power
                    flowI = -15
                Case -147
                    BAD.Old2 = ConstantTable2.ConstantKeyValue(9)
                    flowI = -22
                Case -146
                    ' UseR 0 rounds both sizes separately. UseR 1 treats BAD.N2 as a multiplier of
                    ' the rounded N1. UseR 2 splits the rounded BAD.N1, giving newN1 the fraction
                    ' BAD.N2/ConstantKeyValue(10) and newN2 the rest. Any other UseR leaves newN1
                    ' and newN2 at zero and moves to state -23.
                    Select Case useR
                        Case 0
                            ' Only newN1 is raised to ConstantKeyValue(0) here; newN2 is not
                            ' limited in this branch.
                            newN1 = NumericHelpers.RoundHalfAway(BAD.N1)
                            If newN1 < ConstantTable2.ConstantKeyValue(0) Then
                                newN1 = ConstantTable2.ConstantKeyValue(0)
                            End If
                            newN2 = NumericHelpers.RoundHalfAway(BAD.N2)
                            Exit Do
                        Case 1
                            newN1 = NumericHelpers.RoundHalfAway(BAD.N1)
                            If newN1 < ConstantTable2.ConstantKeyValue(0) Then
                                newN1 = ConstantTable2.ConstantKeyValue(0)
                            End If
                            ' Example: BAD.N1 20.4 and BAD.N2 1.5 give newN1 20 (when above the
                            ' floor) and newN2 = |round(30)| = 30.
                            scaled = newN1 * BAD.N2
                            newN2 = System.Math.Abs(NumericHelpers.RoundHalfAway(scaled))
                            Exit Do
                        Case 2
                            ' Example: BAD.N1 99.6 rounds to a total of 100. newN1 is the rounded
                            ' magnitude of 100·BAD.N2/ConstantKeyValue(10) and newN2 = |100 −
                            ' newN1|, so the two sizes add up to 100 whenever newN1 ends at or
                            ' below 100.
                            scaled = NumericHelpers.RoundHalfAway(BAD.N1) * BAD.N2 / ConstantTable2.ConstantKeyValue(10)
                            flowJ = SampleSizeCalculator2.SelectConstant(73)
                            Do
                                flowJ = flowJ Xor ConstantTable2.ConstantHashValue(1146)
                                Select Case flowJ
                                    Case -145
                                        If Not (newN1 < ConstantTable2.ConstantKeyValue(0)) Then
                                            Exit Do
                                        End If
                                        flowJ = -27
                                    Case -144
                                        newN1 = System.Math.Abs(NumericHelpers.RoundHalfAway(scaled))
                                        flowJ = -5
                                    Case -143
                                        newN1 = ConstantTable2.ConstantKeyValue(0)
                                        Exit Do
                                    Case Else
                                        flowJ = SampleSizeCalculator2.SelectConstant(73)
                                End Select
                            Loop
                            ' Group 2 gets the remainder of the rounded total, so newN2 is whole
                            ' before the final floor.
                            newN2 = System.Math.Abs(NumericHelpers.RoundHalfAway(BAD.N1) - newN1)
                            Exit Do
                    End Select
                    flowI = -23
                Case -145
                    useR = BAD.UseR
                    flowI = -12
                Case -144
                    R(ConstantTable2.ConstantHashValue(1), BAD.J) = BAD.N1
                    flowI = -21
                Case -143
                    R(ConstantTable2.ConstantHashValue(2), BAD.J) = BAD.N2
                    flowI = -11
                Case -142
                    BAD.iter = ConstantTable2.ConstantHashValue(0)
                    flowI = -10
                Case -141
                    Exit Do
                Case Else
                    flowI = Support.ValueSource.SeedKey(89)
            End Select
        Loop

        BAD.N1 = newN1

        ' Holds the assignment of newN2 to BAD.N2 and a floor at ConstantKeyValue(0). The floor
        ' test reads BAD.N2 as it stands when case 153 runs.
        flowK = ConstantTable2.ConstantHashValue(2)
        Do
            flowK = flowK Xor ConstantTable2.ConstantHashValue(56)
            Select Case flowK
                Case 153
                    If Not (BAD.N2 < ConstantTable2.ConstantKeyValue(0)) Then
                        Exit Do
                    End If
                    flowK = 3
                Case 154
                    BAD.N2 = newN2
                    flowK = 1
                Case 155
                    BAD.N2 = ConstantTable2.ConstantKeyValue(0)
                    Exit Do
                Case Else
                    flowK = ConstantTable2.ConstantHashValue(2)
            End Select
        Loop

        ' Alpha and the Beta set in the state loop go into the same row BAD.J as the entry sizes.
        R(ConstantTable2.ConstantHashValue(7), BAD.J) = BAD.Alpha
        R(ConstantTable2.ConstantHashValue(12), BAD.J) = BAD.Beta
    End Sub

    ''' <summary>
    ''' Sets N, Prop1, Prop2, Gamma, Ed1, Ed2, E1, E2, E, S1 and S2 in BAD as it goes. Power is the
    ''' sum of two normal tails minus ConstantKeyValue(0), capped above by ConstantKeyValue(0).
    ''' </summary>
    Private Sub ComputeHazardPower(ByRef BAD As AdjustmentModels.BADetailType)

        Dim zAlpha As Double, SE As Double, alphaLevel As Double, hazardDiff As Double
        Dim zLower As Double, zUpper As Double, tailLower As Double, tailUpper As Double
        Dim flowM As Integer, flowN As Integer, flowR As Integer

        ' N must be set before Prop1 divides by it; N1 + N2 of zero makes Prop1 non-finite.
        BAD.N = BAD.N1 + BAD.N2

        flowM = ConstantTable2.ConstantHashValue(23)
        flowN = 17
        flowN = flowN Xor ConstantTable2.ConstantHashValue(505)
        flowR = ConstantTable2.ConstantHashValue(1)
        ' Whatever order the states produce, the data fix a chain: Gamma before Ed1 and Ed2, which
        ' come before S1, S2, E1 and E2. S1 and S2 come before SE, SE and zAlpha before zLower and
        ' zUpper, and both tails before PowerTrial.
        Do
            flowR = flowR Xor ConstantTable2.ConstantHashValue(472)
            Select Case flowR
                Case 143
                    flowN = ConstantTable2.ConstantHashValue(86)
                    flowR = 0
                Case 144
                    Select Case flowN
                        Case 154
                            Select Case flowM
                                Case 152
                                    ' Unlike ComputeTrialPower, zAlpha keeps the sign returned by
                                    ' StandardNormalQuantile and is subtracted from both limits.
                                    zAlpha = ApproximationMath.StandardNormalQuantile(alphaLevel)
                                    flowM = ConstantTable2.ConstantHashValue(121)
                                Case 153
                                    BAD.E2 = BAD.Ed2 * BAD.N2
                                    flowM = 36
                                Case 154
                                    alphaLevel = ConstantTable2.ConstantKeyValue(0) - BAD.Alpha
                                    flowM = 23
                                Case 155
                                    BAD.S1 = BAD.h1 * BAD.h1 / BAD.Ed1
                                    flowM = 39
                                Case 156
                                    ' Abs keeps the square root's argument non-negative. Example:
                                    ' S1 0.02 with N1 100 and S2 0.03 with N2 100 give SE =
                                    ' sqrt(0.0005) ≈ 0.0224.
                                    SE = System.Math.Sqrt(System.Math.Abs(BAD.S1 / BAD.N1 + BAD.S2 / BAD.N2))
                                    flowM = 41
                                Case 157
                                    BAD.Prop2 = ConstantTable2.ConstantKeyValue(0) - BAD.Prop1
                                    flowM = 46
                                Case 158
                                    BAD.PowerTrial = tailLower + tailUpper - ConstantTable2.ConstantKeyValue(0)
                                    flowM = 42
                                Case 159
                                    ' Example: NIM 0.10, hazardDiff 0.02, SE 0.04 and zAlpha 1.645
                                    ' give zLower = 0.08/0.04 − 1.645 = 0.355 and zUpper =
                                    ' 0.12/0.04 − 1.645 = 1.355. The tails are ≈ 0.639 and 0.912,
                                    ' so PowerTrial is 1.551 minus ConstantKeyValue(0).
                                    zLower = (BAD.NIM - hazardDiff) / SE - zAlpha
                                    flowM = 40
                                Case 160
                                    ' Ed1 and Ed2 share Gamma, ATime and TTime and differ only in
                                    ' their h and w arguments.
                                    BAD.Ed1 = HazardPowerCalculator.ExpectedEventCount(BAD.h1, BAD.w1, BAD.Gamma, BAD.ATime, BAD.TTime)
                                    flowM = 37
                                Case 161
                                    BAD.Gamma = SurvivalSolver.SolveRootValue(BAD.ATime, BAD.PR)
                                    flowM = 47
                                Case 162
                                    tailLower = ApproximationMath.StandardNormalCdf(zLower)
                                    flowM = 43
                                Case 163
                                    ' Only the size of the gap between h1 and h2 enters both
                                    ' limits, not which hazard is larger.
                                    hazardDiff = System.Math.Abs(BAD.h1 - BAD.h2)
                                    flowM = 16
                                Case 164
                                    tailUpper = ApproximationMath.StandardNormalCdf(zUpper)
                                    flowM = 17
                                Case 165
                                    ' A PowerTrial below ConstantKeyValue(5) is raised to that
                                    ' value in case 173; otherwise the loop ends here with the
                                    ' computed value.
                                    If Not (BAD.PowerTrial < ConstantTable2.ConstantKeyValue(5)) Then
                                        Exit Do
                                    End If
                                    flowM = 34
                                Case 166
                                    ' When SE is not above ConstantKeyValue(5), including NaN, the
                                    ' method returns early with BetaTrial ConstantKeyValue(0) and
                                    ' PowerTrial ConstantKeyValue(5). This skips the cap and the
                                    ' BetaTrial line after the loop.
                                    If Not (SE > ConstantTable2.ConstantKeyValue(5)) Then
                                        BAD.BetaTrial = ConstantTable2.ConstantKeyValue(0)
                                        BAD.PowerTrial = ConstantTable2.ConstantKeyValue(5)
                                        Return
                                    End If
                                    flowM = 44
                                Case 167
                                    zUpper = (BAD.NIM + hazardDiff) / SE - zAlpha
                                    flowM = 45
                                Case 168
                                    BAD.S2 = BAD.h2 * BAD.h2 / BAD.Ed2
                                    flowM = 21
                                Case 169
                                    BAD.Prop1 = BAD.N1 / BAD.N
                                    flowM = 18
                                Case 170
                                    BAD.Ed2 = HazardPowerCalculator.ExpectedEventCount(BAD.h2, BAD.w2, BAD.Gamma, BAD.ATime, BAD.TTime)
                                    flowM = 35
                                Case 171
                                    BAD.E = BAD.E1 + BAD.E2
                                    flowM = 20
                                Case 172
                                    BAD.E1 = BAD.Ed1 * BAD.N1
                                    flowM = 22
                                Case 173
                                    BAD.PowerTrial = ConstantTable2.ConstantKeyValue(5)
                                    Exit Do
                                Case Else
                                    flowN = 22
                                    flowN = flowN Xor ConstantTable2.ConstantHashValue(505)
                                    flowR = ConstantTable2.ConstantHashValue(1)
                                    Continue Do
                            End Select
                            flowM = flowM Xor ConstantTable2.ConstantHashValue(105)
                            flowN = ConstantTable2.ConstantHashValue(86)
                            flowR = 0
                        Case 155
                            flowM = ConstantTable2.ConstantHashValue(23)
                            flowN = 17
                            flowN = flowN Xor ConstantTable2.ConstantHashValue(505)
                            flowR = ConstantTable2.ConstantHashValue(1)
                        Case 156
                            flowM = flowM Xor ConstantTable2.ConstantHashValue(105)
                            flowN = ConstantTable2.ConstantHashValue(86)
                            flowR = 0
                        Case Else
                            flowR = 30
                    End Select
                Case 145
                    flowN = flowN Xor ConstantTable2.ConstantHashValue(505)
                    flowR = ConstantTable2.ConstantHashValue(1)
                Case Else
                    flowR = ConstantTable2.ConstantHashValue(1)
            End Select
        Loop

        ' Caps PowerTrial at ConstantKeyValue(0) and sets BetaTrial to ConstantKeyValue(0) minus
        ' that PowerTrial.
        If BAD.PowerTrial > ConstantTable2.ConstantKeyValue(0) Then
            BAD.PowerTrial = ConstantTable2.ConstantKeyValue(0)
        End If
        BAD.BetaTrial = ConstantTable2.ConstantKeyValue(0) - BAD.PowerTrial
    End Sub
End Module
