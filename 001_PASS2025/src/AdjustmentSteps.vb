''' <summary>
''' Prepares and evaluates trial sample sizes for an adjustment search. StoreRoundedSizes resets the
''' loop state in a BADetailType, records the raw N1 and N2 in column J of a results matrix, and
''' then replaces them with whole sizes chosen by UseR. The Finish, iter, Old1 and Old2 values it
''' resets are the ones ComputeTrialPower later passes to PowerCalculator13.SetupSinglePower.
''' ComputeTrialPower packs the detail into column 1 of a fresh matrix and lets the setup routine
''' fill the settings; when the selected test is active, it runs ComputeExactPower and turns
''' BetaTrial into PowerTrial. AdjustProportion converts between a proportion and a difference under
''' a ratio, clamping results and reporting through status.
''' </summary>
Module AdjustmentSteps

    Private Sub StoreRoundedSizes(ByRef detail As AdjustmentModels.BADetailType, ByRef results As Double(,))
        Dim size1, size2 As Double
        Dim product As Double
        ' Finish, iter, Old1 and Old2 are the loop state that ComputeTrialPower hands to
        ' SetupSinglePower, so resetting them here starts a new search; Beta becomes the
        ' complement of Power against table entry 0.
        detail.Finish = 0
        detail.iter = 0
        detail.Beta = ConstantTable2.ConstantKeyValue(0) - detail.Power
        detail.Old1 = ConstantTable2.ConstantKeyValue(9)
        detail.Old2 = ConstantTable2.ConstantKeyValue(9)
        ' The unrounded N1 and N2 are saved in column J before the rounding below overwrites them,
        ' so the results keep the exact values while detail carries whole sizes.
        results(1, detail.J) = detail.N1
        results(ConstantTable2.ConstantHashValue(2), detail.J) = detail.N2
        ' UseR sets how the two sizes relate: 0 rounds both independently, 1 treats N2 as a
        ' multiplier of the rounded size1, and 2 splits the rounded N1 into two parts. Any other
        ' value leaves size1 and size2 at the 0 they get from Dim.
        Select Case detail.UseR
            Case 0
                size1 = NumericHelpers.RoundHalfAway(detail.N1)
                ' size1 is floored at table entry 0, so a small or negative N1 never becomes a
                ' smaller size.
                If size1 < ConstantTable2.ConstantKeyValue(0) Then
                    size1 = ConstantTable2.ConstantKeyValue(0)
                End If
                size2 = NumericHelpers.RoundHalfAway(detail.N2)
            Case 1
                size1 = NumericHelpers.RoundHalfAway(detail.N1)
                If size1 < ConstantTable2.ConstantKeyValue(0) Then
                    size1 = ConstantTable2.ConstantKeyValue(0)
                End If
                ' The product uses size1 after its floor, so size2 follows the floored size rather
                ' than the raw N1; Abs keeps size2 non-negative when N2 is negative.
                product = size1 * detail.N2
                size2 = Math.Abs(NumericHelpers.RoundHalfAway(product))
            Case 2
                ' In this mode N1 is split. size2 is taken from the rounded N1, so it is a whole
                ' size.
                product = NumericHelpers.RoundHalfAway(detail.N1) * detail.N2 / ConstantTable2.ConstantKeyValue(10)
                ' size1 gets the floor while size2 is the remainder; if the floor lifts size1
                ' above the rounded N1, Abs still keeps size2 non-negative.
                size1 = Math.Abs(NumericHelpers.RoundHalfAway(product))
                If size1 < ConstantTable2.ConstantKeyValue(0) Then
                    size1 = ConstantTable2.ConstantKeyValue(0)
                End If
                size2 = Math.Abs(NumericHelpers.RoundHalfAway(detail.N1) - size1)
        End Select
        detail.N1 = size1
        detail.N2 = size2
        ' This floor comes after the Select, so it applies to N2 in every UseR mode.
        If detail.N2 < ConstantTable2.ConstantKeyValue(0) Then
            detail.N2 = ConstantTable2.ConstantKeyValue(0)
        End If
        ' Alpha and Beta are written to column J next to the raw sizes stored at the start.
        results(ConstantTable2.ConstantHashValue(7), detail.J) = detail.Alpha
        results(ConstantTable2.ConstantHashValue(12), detail.J) = detail.Beta
    End Sub

    Private Sub ComputeTrialPower(ByRef valueA As Double, ByRef valueB As Double, ByRef detail As AdjustmentModels.BADetailType, ByRef settings As PowerTypes.P2Type, ByRef passSettings As PowerTypes.PassP2Type, ByRef panel As PASS_2025.PanelFrm)
        Dim results As Double(,)
        ' PowerTrial starts at table entry 5 and is replaced only when the selected test is
        ' active; the early Return below keeps the computed value.
        detail.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        ' Only column 1 is filled below; every other cell of the new matrix stays 0, and so does
        ' results(1,1) when P2 is not above table entry 5.
        results = New Double(ConstantTable2.ConstantHashValue(41) - 1, ConstantTable2.ConstantHashValue(2) - 1) {}
        ' V1/P2 is taken only when P2 exceeds table entry 5; otherwise V1 itself is overwritten
        ' with entry 52, which the caller sees because detail is ByRef.
        If detail.P2 > ConstantTable2.ConstantKeyValue(5) Then
            results(1, 1) = detail.V1 / detail.P2
        Else
            detail.V1 = ConstantTable2.ConstantKeyValue(52)
        End If
        results(ConstantTable2.ConstantHashValue(2), 1) = detail.P2
        results(ConstantTable2.ConstantHashValue(12), 1) = detail.Alpha
        results(ConstantTable2.ConstantHashValue(7), 1) = detail.Power
        results(ConstantTable2.ConstantHashValue(15), 1) = valueA
        results(ConstantTable2.ConstantHashValue(8), 1) = valueB
        results(ConstantTable2.ConstantHashValue(6), 1) = detail.R0
        ' SetupSinglePower reads column 1 and updates the loop state and settings; P1H1.Ratio is
        ' copied to R1 before P1H1.Value and P1H0.Ratio are overwritten for the exact calculation.
        PowerCalculator13.SetupSinglePower(detail.Finish, detail.iter, 1, detail.Old1, detail.Old2, settings, results, passSettings)
        detail.R1 = settings.P1H1.Ratio
        settings.P1H1.Value = detail.P1
        If detail.P2 > ConstantTable2.ConstantKeyValue(5) Then
            settings.P1H0.Ratio = detail.P0 / detail.P2
        End If
        ' Exact power runs only for an active test; PowerTrial is then the complement of that
        ' test's BetaTrial.
        If passSettings.T(passSettings.WhichTest).Active Then
            PowerCalculator13.ComputeExactPower(settings, passSettings, panel)
            detail.PowerTrial = ConstantTable2.ConstantKeyValue(0) - passSettings.T(passSettings.WhichTest).BetaTrial
            Return
        End If
        detail.PowerTrial = ConstantTable2.ConstantKeyValue(5)
    End Sub

    ''' <summary>
    ''' mode sets the direction: 0 derives difference from proportion and ratio, 1 copies proportion
    ''' into difference, and 2 derives proportion from difference and ratio. Only kind equal to
    ''' HashValue(2) is worked on; any other kind passes only the missing-value checks, and status
    ''' stays 0.
    ''' </summary>
    Private Sub AdjustProportion(ByRef mode As Integer, ByRef kind As Integer, ByRef proportion As Double, ByRef ratio As Double, ByRef difference As Double, ByRef status As Integer)
        Dim complement As Double
        status = 0
        Select Case mode
            Case 0
                ' Table entry 9 serves as a missing marker: a missing proportion passes straight
                ' through as a missing difference.
                If proportion = ConstantTable2.ConstantKeyValue(9) Then
                    difference = ConstantTable2.ConstantKeyValue(9)
                    Return
                End If
                Select Case kind
                    Case ConstantTable2.ConstantHashValue(2)
                        complement = ConstantTable2.ConstantKeyValue(0) - proportion
                        difference = complement * ratio
                        ' Both clamps are tested in turn, so after the lower clamp sets difference
                        ' to entry 29 the upper test still runs. Each clamp back-solves proportion
                        ' so the pair stays consistent, and status records the bound applied: 1 or
                        ' HashValue(2).
                        If difference <= ConstantTable2.ConstantKeyValue(5) Then
                            difference = ConstantTable2.ConstantKeyValue(29)
                            proportion = ConstantTable2.ConstantKeyValue(0) - difference / ratio
                            status = 1
                        End If
                        If difference >= ConstantTable2.ConstantKeyValue(0) Then
                            difference = ConstantTable2.ConstantKeyValue(96)
                            proportion = ConstantTable2.ConstantKeyValue(0) - difference / ratio
                            status = ConstantTable2.ConstantHashValue(2)
                            Return
                        End If
                End Select
            Case 1
                If proportion = ConstantTable2.ConstantKeyValue(9) Then
                    difference = ConstantTable2.ConstantKeyValue(9)
                    Return
                End If
                Select Case kind
                    Case ConstantTable2.ConstantHashValue(2)
                        difference = proportion
                        Return
                End Select
            Case 2
                ' A missing ratio or difference makes the proportion missing; VB Or evaluates both
                ' comparisons.
                If ratio = ConstantTable2.ConstantKeyValue(9) Or difference = ConstantTable2.ConstantKeyValue(9) Then
                    proportion = ConstantTable2.ConstantKeyValue(9)
                    Return
                End If
                Select Case kind
                    Case ConstantTable2.ConstantHashValue(2)
                        ' A ratio equal to entry 5 gives the missing marker instead of a quotient.
                        If ratio = ConstantTable2.ConstantKeyValue(5) Then
                            proportion = ConstantTable2.ConstantKeyValue(9)
                        Else
                            proportion = difference / ratio
                            Return
                        End If
                End Select
        End Select
    End Sub

    Private Enum ResultSlot As Integer
        Index0 = 0
        Index1 = 1
        Index3 = 3
        Index4 = 4
        Index5 = 5
        NA = 6
        N1 = 7
        Index8 = 8
        Index9 = 9
        Index17 = 17
        Index10 = 10
        P0 = 12
        Index16 = 16
        Index11 = 11
        Index13 = 13
        Index14 = 14
        R1 = 15
        Index19 = 19
        Index20 = 20
        Index21 = 21
    End Enum
End Module
