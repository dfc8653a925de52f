''' <summary>
''' Computes VE and its confidence limits for two groups described by sizes N1, N2 and proportions
''' P1, P2, and stores a scenario's figures in one column of the results table. CalcWidth fills four
''' cells in g.P, runs the interval calculator chosen by g.Method, flips the returned limits onto
''' VE's scale as UCL and LCL, and derives WidthTrial and RW for the sidedness in g.AltHypo.
''' StoreResults writes the unrounded sizes to column g.J and rounds them into g by the rule in
''' g.UseR. It then writes the VE or P1, P2, CL, precision and HoldInputPower rows and returns the
''' updated record through result. Val2 parses numeric text and clamps it to a fixed range.
''' </summary>
Module VeciSolver

    'Store the sample sizes, proportions, precision and power of one
    'scenario in column J of the results table.
    Private Sub StoreResults(ByRef g As AdjustmentModels.VECIType, _
                             ByRef result As AdjustmentModels.VECIType, _
                             ByRef d(,) As Double)

        Dim NewN1 As Double
        Dim NewN2 As Double
        Dim Tmp As Double
        Dim RoundType As Integer
        Dim PrecType As Integer

        ' The counters and the two Old values are reset here, so the record returned through
        ' result carries them cleared.
        g.Finish = ConstantTable2.ConstantHashValue(0)
        g.iter = ConstantTable2.ConstantHashValue(0)
        g.Old1 = ConstantTable2.ConstantKeyValue(9)
        g.Old2 = ConstantTable2.ConstantKeyValue(9)

        ' The sizes are written before rounding, so column J holds the unrounded N1 and N2 while g
        ' and result hold the rounded ones.
        d(ConstantTable2.ConstantHashValue(15), g.J) = g.N1
        d(ConstantTable2.ConstantHashValue(8), g.J) = g.N2

        RoundType = g.UseR

        ' UseR picks the rounding rule. 0 rounds each size on its own. 1 treats N2 as a multiplier
        ' of rounded N1. 2 takes a share of rounded N1 as the first group and the rest of
        ' rounded N1 as the second. Any other value leaves both locals at their default of 0.
        Select Case RoundType
            Case 0
                NewN1 = NumericHelpers.RoundHalfAway(g.N1)
                ' NewN1 is floored at ConstantKeyValue(0) in every mode; NewN2 gets the same floor
                ' after the Select.
                If NewN1 < ConstantTable2.ConstantKeyValue(0) Then
                    NewN1 = ConstantTable2.ConstantKeyValue(0)
                End If
                NewN2 = NumericHelpers.RoundHalfAway(g.N2)
            Case 1
                NewN1 = NumericHelpers.RoundHalfAway(g.N1)
                If NewN1 < ConstantTable2.ConstantKeyValue(0) Then
                    NewN1 = ConstantTable2.ConstantKeyValue(0)
                End If
                ' Worked example: a rounded N1 of 50 and an N2 of 1.5 give Tmp = 75, which is
                ' rounded and made nonnegative to become the second size.
                Tmp = NewN1 * g.N2
                NewN2 = Math.Abs(NumericHelpers.RoundHalfAway(Tmp))
            Case 2
                ' In this mode N2 acts as a share: rounded N1 times N2, scaled by
                ' ConstantKeyValue(10), gives the first group.
                Tmp = NumericHelpers.RoundHalfAway(g.N1) * g.N2 / ConstantTable2.ConstantKeyValue(10)
                NewN1 = Math.Abs(NumericHelpers.RoundHalfAway(Tmp))
                If NewN1 < ConstantTable2.ConstantKeyValue(0) Then
                    NewN1 = ConstantTable2.ConstantKeyValue(0)
                End If
                ' The second group takes what is left. A rounded N1 of 100 with NewN1 = 40 gives
                ' NewN2 = 60, so the groups add up to the rounded N1 whenever NewN1 does not
                ' exceed it.
                NewN2 = Math.Abs(NumericHelpers.RoundHalfAway(g.N1) - NewN1)
        End Select

        g.N1 = NewN1
        g.N2 = NewN2
        ' This floor runs for every UseR value, including one that matched no Case and left NewN2
        ' at 0.
        If g.N2 < ConstantTable2.ConstantKeyValue(0) Then
            g.N2 = ConstantTable2.ConstantKeyValue(0)
        End If

        ' VEtype decides whether the row at ConstantHashValue(1) holds VE or P1; cases are tried
        ' in order, and a value matching neither leaves that row as it was.
        Select Case g.VEtype
            Case 0
                d(ConstantTable2.ConstantHashValue(1), g.J) = g.VE
            Case ConstantTable2.ConstantHashValue(1)
                d(ConstantTable2.ConstantHashValue(1), g.J) = g.P1
        End Select

        d(ConstantTable2.ConstantHashValue(2), g.J) = g.P2
        d(ConstantTable2.ConstantHashValue(12), g.J) = g.CL

        PrecType = g.PrecType

        ' PrecType picks Width or the relative RW for the precision row; any other value writes
        ' nothing there.
        Select Case PrecType
            Case 0
                d(ConstantTable2.ConstantHashValue(7), g.J) = g.Width
            Case ConstantTable2.ConstantHashValue(1)
                d(ConstantTable2.ConstantHashValue(7), g.J) = g.RW
        End Select

        d(ConstantTable2.ConstantHashValue(6), g.J) = g.HoldInputPower

        ' result receives g only after every update above, so the caller sees the rounded sizes
        ' and reset counters.
        result = g

    End Sub

    'Calculate the confidence limits of VE, the trial width and
    'the relative width for the current N1, N2, P1 and P2.
    Private Sub CalcWidth(ByRef g As AdjustmentModels.VECIType)

        Dim UpperLim As Double
        Dim LowerLim As Double
        Dim Alt As Integer

        ' V and W split N1 by P1 and by ConstantKeyValue(0) minus P1; X and Y do the same for N2
        ' with P2. These fill FTest's four cells, while M1, M2, N and the pooled P are their sums.
        With g.P
            .ValueV = g.P1 * g.N1
            .ValueW = (ConstantTable2.ConstantKeyValue(0) - g.P1) * g.N1
            .ValueO = g.P1
            .ValueX = g.P2 * g.N2
            .ValueY = (ConstantTable2.ConstantKeyValue(0) - g.P2) * g.N2
            .ValueP = g.P2
            .FTest.CellA = .ValueV
            .FTest.CellB = .ValueW
            .FTest.CellC = .ValueX
            .FTest.CellD = .ValueY
            .N1 = g.N1
            .ValueM = g.N2
            .M1 = .ValueV + .ValueX
            .M2 = .ValueW + .ValueY
            .N = .N1 + .ValueM
            .P = (.ValueV + .ValueX) / (.N1 + .ValueM)

            ' VE depends only on P1 and P2, so it stays fixed across calls that change only N1 and
            ' N2, while the limits and widths move with the sizes.
            g.VE = ConstantTable2.ConstantKeyValue(0) - g.P1 * (ConstantTable2.ConstantKeyValue(0) - g.P2) / _
                   (g.P2 * (ConstantTable2.ConstantKeyValue(0) - g.P1))
            Alt = g.AltHypo

            Select Case Alt
                Case ConstantTable2.ConstantHashValue(1)

                    'One-sided upper limit
                    .ZValue = Math.Abs(ApproximationMath.StandardNormalQuantile(g.CL))
                    ' In every branch, ZValue is the z at ConstantKeyValue(0) minus
                    ' Alpha/ConstantKeyValue(8). Here that quotient equals ConstantKeyValue(0)
                    ' minus CL, so the z is taken at CL itself.
                    .FTest.Alpha = ConstantTable2.ConstantKeyValue(8) * (ConstantTable2.ConstantKeyValue(0) - g.CL)

                    ' Methods 0 and 3 to 7 run ComputeStratumEstimates on FTest, which carries
                    ' Alpha; methods 1 and 2 pass the four cells and ZValue to
                    ' ComputeIntervalByMethod. A Method outside 0 to 7 leaves both limits at their
                    ' initial 0. This dispatch is repeated in the other two branches, so a mapping
                    ' change must be made in all three.
                    Select Case g.Method
                        Case 0
                            ConfidenceLimitCalc.ComputeStratumEstimates(ConstantTable2.ConstantHashValue(15), .FTest)
                            UpperLim = .FTest.Limits15.Upper
                            LowerLim = .FTest.Limits15.Lower
                        Case 1
                            ConfidenceLimitCalc.ComputeIntervalByMethod(ConstantTable2.ConstantHashValue(65), _
                                .ValueV, .ValueW, .ValueX, .ValueY, .ZValue, .LimitL)
                            UpperLim = .LimitL.Upper
                            LowerLim = .LimitL.Lower
                        Case 2
                            ConfidenceLimitCalc.ComputeIntervalByMethod(ConstantTable2.ConstantHashValue(137), _
                                .ValueV, .ValueW, .ValueX, .ValueY, .ZValue, .LimitM)
                            UpperLim = .LimitM.Upper
                            LowerLim = .LimitM.Lower
                        Case 3
                            ConfidenceLimitCalc.ComputeStratumEstimates(ConstantTable2.ConstantHashValue(12), .FTest)
                            UpperLim = .FTest.Upper12
                            LowerLim = .FTest.Lower12
                        Case 4
                            ConfidenceLimitCalc.ComputeStratumEstimates(ConstantTable2.ConstantHashValue(2), .FTest)
                            UpperLim = .FTest.Limits2.Upper
                            LowerLim = .FTest.Limits2.Lower
                        Case 5
                            ConfidenceLimitCalc.ComputeStratumEstimates(ConstantTable2.ConstantHashValue(8), .FTest)
                            UpperLim = .FTest.Limits8.Upper
                            LowerLim = .FTest.Limits8.Lower
                        Case 6
                            ConfidenceLimitCalc.ComputeStratumEstimates(ConstantTable2.ConstantHashValue(0), .FTest)
                            UpperLim = .FTest.Limits0.Upper
                            LowerLim = .FTest.Limits0.Lower
                        Case 7
                            ConfidenceLimitCalc.ComputeStratumEstimates(ConstantTable2.ConstantHashValue(1), .FTest)
                            UpperLim = .FTest.Limits1.Upper
                            LowerLim = .FTest.Limits1.Lower
                    End Select

                    ' Each limit is flipped by subtracting it from ConstantKeyValue(0), so the
                    ' calculator's lower limit becomes VE's upper limit and vice versa. The
                    ' ConstantKeyValue(9) marker is passed through instead of being flipped.
                    If LowerLim <> ConstantTable2.ConstantKeyValue(9) Then
                        g.UCL = ConstantTable2.ConstantKeyValue(0) - LowerLim
                    Else
                        g.UCL = ConstantTable2.ConstantKeyValue(9)
                    End If
                    If UpperLim <> ConstantTable2.ConstantKeyValue(9) Then
                        g.LCL = ConstantTable2.ConstantKeyValue(0) - UpperLim
                    Else
                        g.LCL = ConstantTable2.ConstantKeyValue(9)
                    End If

                    ' The upper one-sided width runs from VE up to UCL: VE = 0.6 and UCL = 0.8
                    ' give 0.2.
                    If g.UCL <> ConstantTable2.ConstantKeyValue(9) Then
                        g.WidthTrial = g.UCL - g.VE
                    Else
                        g.WidthTrial = ConstantTable2.ConstantKeyValue(9)
                    End If

                Case ConstantTable2.ConstantHashValue(12)

                    'Two-sided limits
                    .ZValue = Math.Abs(ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - _
                              (ConstantTable2.ConstantKeyValue(0) - g.CL) / ConstantTable2.ConstantKeyValue(8)))
                    ' Alpha here is ConstantKeyValue(0) minus CL, so by the same ZValue rule the z
                    ' is taken at ConstantKeyValue(0) minus (ConstantKeyValue(0) minus
                    ' CL)/ConstantKeyValue(8).
                    .FTest.Alpha = ConstantTable2.ConstantKeyValue(0) - g.CL

                    Select Case g.Method
                        Case 0
                            ConfidenceLimitCalc.ComputeStratumEstimates(ConstantTable2.ConstantHashValue(15), .FTest)
                            UpperLim = .FTest.Limits15.Upper
                            LowerLim = .FTest.Limits15.Lower
                        Case 1
                            ConfidenceLimitCalc.ComputeIntervalByMethod(ConstantTable2.ConstantHashValue(65), _
                                .ValueV, .ValueW, .ValueX, .ValueY, .ZValue, .LimitL)
                            UpperLim = .LimitL.Upper
                            LowerLim = .LimitL.Lower
                        Case 2
                            ConfidenceLimitCalc.ComputeIntervalByMethod(ConstantTable2.ConstantHashValue(137), _
                                .ValueV, .ValueW, .ValueX, .ValueY, .ZValue, .LimitM)
                            UpperLim = .LimitM.Upper
                            LowerLim = .LimitM.Lower
                        Case 3
                            ConfidenceLimitCalc.ComputeStratumEstimates(ConstantTable2.ConstantHashValue(12), .FTest)
                            UpperLim = .FTest.Upper12
                            LowerLim = .FTest.Lower12
                        Case 4
                            ConfidenceLimitCalc.ComputeStratumEstimates(ConstantTable2.ConstantHashValue(2), .FTest)
                            UpperLim = .FTest.Limits2.Upper
                            LowerLim = .FTest.Limits2.Lower
                        Case 5
                            ConfidenceLimitCalc.ComputeStratumEstimates(ConstantTable2.ConstantHashValue(8), .FTest)
                            UpperLim = .FTest.Limits8.Upper
                            LowerLim = .FTest.Limits8.Lower
                        Case 6
                            ConfidenceLimitCalc.ComputeStratumEstimates(ConstantTable2.ConstantHashValue(0), .FTest)
                            UpperLim = .FTest.Limits0.Upper
                            LowerLim = .FTest.Limits0.Lower
                        Case 7
                            ConfidenceLimitCalc.ComputeStratumEstimates(ConstantTable2.ConstantHashValue(1), .FTest)
                            UpperLim = .FTest.Limits1.Upper
                            LowerLim = .FTest.Limits1.Lower
                    End Select

                    If LowerLim <> ConstantTable2.ConstantKeyValue(9) Then
                        g.UCL = ConstantTable2.ConstantKeyValue(0) - LowerLim
                    Else
                        g.UCL = ConstantTable2.ConstantKeyValue(9)
                    End If
                    If UpperLim <> ConstantTable2.ConstantKeyValue(9) Then
                        g.LCL = ConstantTable2.ConstantKeyValue(0) - UpperLim
                    Else
                        g.LCL = ConstantTable2.ConstantKeyValue(9)
                    End If

                    ' A two-sided width needs both limits free of the marker. UCL = 0.8 and LCL =
                    ' 0.4 give 0.4, and Math.Abs keeps it nonnegative if the limits arrive
                    ' swapped.
                    If g.UCL <> ConstantTable2.ConstantKeyValue(9) And g.LCL <> ConstantTable2.ConstantKeyValue(9) Then
                        g.WidthTrial = Math.Abs(g.UCL - g.LCL)
                    Else
                        g.WidthTrial = ConstantTable2.ConstantKeyValue(9)
                    End If

                Case Else

                    'One-sided lower limit
                    .ZValue = Math.Abs(ApproximationMath.StandardNormalQuantile(g.CL))
                    .FTest.Alpha = ConstantTable2.ConstantKeyValue(8) * (ConstantTable2.ConstantKeyValue(0) - g.CL)

                    Select Case g.Method
                        Case 0
                            ConfidenceLimitCalc.ComputeStratumEstimates(ConstantTable2.ConstantHashValue(15), .FTest)
                            UpperLim = .FTest.Limits15.Upper
                            LowerLim = .FTest.Limits15.Lower
                        Case 1
                            ConfidenceLimitCalc.ComputeIntervalByMethod(ConstantTable2.ConstantHashValue(65), _
                                .ValueV, .ValueW, .ValueX, .ValueY, .ZValue, .LimitL)
                            UpperLim = .LimitL.Upper
                            LowerLim = .LimitL.Lower
                        Case 2
                            ConfidenceLimitCalc.ComputeIntervalByMethod(ConstantTable2.ConstantHashValue(137), _
                                .ValueV, .ValueW, .ValueX, .ValueY, .ZValue, .LimitM)
                            UpperLim = .LimitM.Upper
                            LowerLim = .LimitM.Lower
                        Case 3
                            ConfidenceLimitCalc.ComputeStratumEstimates(ConstantTable2.ConstantHashValue(12), .FTest)
                            UpperLim = .FTest.Upper12
                            LowerLim = .FTest.Lower12
                        Case 4
                            ConfidenceLimitCalc.ComputeStratumEstimates(ConstantTable2.ConstantHashValue(2), .FTest)
                            UpperLim = .FTest.Limits2.Upper
                            LowerLim = .FTest.Limits2.Lower
                        Case 5
                            ConfidenceLimitCalc.ComputeStratumEstimates(ConstantTable2.ConstantHashValue(8), .FTest)
                            UpperLim = .FTest.Limits8.Upper
                            LowerLim = .FTest.Limits8.Lower
                        Case 6
                            ConfidenceLimitCalc.ComputeStratumEstimates(ConstantTable2.ConstantHashValue(0), .FTest)
                            UpperLim = .FTest.Limits0.Upper
                            LowerLim = .FTest.Limits0.Lower
                        Case 7
                            ConfidenceLimitCalc.ComputeStratumEstimates(ConstantTable2.ConstantHashValue(1), .FTest)
                            UpperLim = .FTest.Limits1.Upper
                            LowerLim = .FTest.Limits1.Lower
                    End Select

                    If LowerLim <> ConstantTable2.ConstantKeyValue(9) Then
                        g.UCL = ConstantTable2.ConstantKeyValue(0) - LowerLim
                    Else
                        g.UCL = ConstantTable2.ConstantKeyValue(9)
                    End If
                    If UpperLim <> ConstantTable2.ConstantKeyValue(9) Then
                        g.LCL = ConstantTable2.ConstantKeyValue(0) - UpperLim
                    Else
                        g.LCL = ConstantTable2.ConstantKeyValue(9)
                    End If

                    ' The lower one-sided width runs from LCL up to VE: LCL = 0.4 and VE = 0.6
                    ' give 0.2.
                    If g.LCL <> ConstantTable2.ConstantKeyValue(9) Then
                        g.WidthTrial = g.VE - g.LCL
                    Else
                        g.WidthTrial = ConstantTable2.ConstantKeyValue(9)
                    End If

            End Select
        End With

        ' RW scales the width by VE, so 0.2 at VE = 0.6 gives about 0.333; the marker is passed
        ' through rather than divided.
        If g.WidthTrial = ConstantTable2.ConstantKeyValue(9) Then
            g.RW = ConstantTable2.ConstantKeyValue(9)
        Else
            g.RW = g.WidthTrial / g.VE
        End If

    End Sub

    Private Function Val2(ByVal T11 As Object) As Double
        '***********************************************************************
        'PURPOSE:   Converts text in a string variable to a value.
        '***********************************************************************

        Dim T12 As String

        ' Trimming before the numeric test means surrounding spaces never reach IsNumericText or
        ' CDbl.
        T12 = UCase(Trim(CStr(T11)))

        ' Text that IsNumericText rejects returns GlobalState.DefaultValue, which skips the clamp
        ' below.
        Val2 = GlobalState.DefaultValue

        If NumericHelpers.IsNumericText(T12) Then

            'Convert it to a value.

            Val2 = CDbl(T12)

            ' Only parsed values are clamped, first to at least ConstantKeyValue(10) and then to
            ' at most ConstantKeyValue(149).
            If Val2 < ConstantTable2.ConstantKeyValue(10) Then Val2 = ConstantTable2.ConstantKeyValue(10)

            If Val2 > ConstantTable2.ConstantKeyValue(149) Then Val2 = ConstantTable2.ConstantKeyValue(149)

        End If

    End Function

    Private Enum AbsoluteMode
        Abs = 0
        Relative = 1
    End Enum

    Private Enum OutputSlot
        Slot0 = 0
        Slot1 = 1
        Slot2 = 2
        Slot3 = 3
        Slot4 = 4
        Slot5 = 5
        NotApplicable = 6
        NodeOne = 7
        Slot8 = 8
        Slot9 = 9
        Slot10 = 10
        Slot11 = 11
        Slot12 = 12
        Slot13 = 13
        Slot14 = 14
        Slot15 = 15
        Slot16 = 16
    End Enum

End Module
