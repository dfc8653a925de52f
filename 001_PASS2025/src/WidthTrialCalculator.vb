''' <summary>
''' Prepares one column of a Double result table and computes a trial interval width for a two-group
''' comparison. Unequal_Complex_Internal resets the iteration fields of an ORCICCType, records the
''' original N1 and N2 in column J, and turns them into two group sizes according to UseR. It then
''' writes OD or P1, P2, CL, Width and HoldInputPower into that column and hands the record to
''' Temp2. Unequal_Complex_Internal_Simulator builds counts and a P1/P2 ratio (OD) from the
''' proportions and sizes, and gets confidence limits from one of eight Method routines. AltHypo
''' then decides whether WidthTrial is UCL minus OD, the full UCL-to-LCL span, or OD minus LCL, and
''' KeyValue(9) marks a limit that could not be used.
''' </summary>
Module WidthTrialCalculator

    Private Enum ValueMode
        Abs = 0
        Relative = 1
    End Enum

    Private Enum SlotIndex
        Slot0 = 0
        Slot1 = 1
        Slot2 = 2
        Slot3 = 3
        Slot4 = 4
        Slot5 = 5
        NA = 6
        N1 = 7
        Slot8 = 8
        Slot9 = 9
        Slot10 = 10
        Slot11 = 11
        Slot13 = 13
        Slot14 = 14
        Slot15 = 15
        Slot16 = 16
    End Enum


    ''' <summary>
    ''' Temp1 is changed in place, and Result must already have column Temp1.J and every row index
    ''' written below. Temp2 is assigned only after all updates, so it receives the converted N1 and
    ''' N2 along with the reset iteration fields.
    ''' </summary>
    Private Sub Unequal_Complex_Internal(ByRef Temp1 As AdjustmentModels.ORCICCType, ByRef Temp2 As AdjustmentModels.ORCICCType, ByRef Result As Double(,))

        Dim T As Double
        Dim P As Double
        Dim U As Integer

        ' Resets the iteration state, with Old1 and Old2 set to the KeyValue(9) marker, so a new
        ' run does not start from an earlier run's values.
        Temp1.Finish = ConstantTable2.ConstantHashValue(0)
        Temp1.iter = ConstantTable2.ConstantHashValue(0)
        Temp1.Old1 = ConstantTable2.ConstantKeyValue(9)
        Temp1.Old2 = ConstantTable2.ConstantKeyValue(9)
        ' The original N1 and N2 are stored before they are overwritten further down; moving these
        ' two writes after that point would record the converted sizes instead.
        Result(ConstantTable2.ConstantHashValue(15), Temp1.J) = Temp1.N1
        Result(ConstantTable2.ConstantHashValue(8), Temp1.J) = Temp1.N2
        U = Temp1.UseR

        ' With UseR 0, N1 and N2 are each rounded. With 1, N2 scales the rounded N1. With 2, N1 is
        ' split using N2/KeyValue(10). Any other value leaves T and P at their default 0, so N1
        ' becomes 0 and only N2 is raised by the floor check below.
        Select Case U

            Case 0
                T = NumericHelpers.RoundHalfAway(Temp1.N1)
                ' N1 never drops below KeyValue(0), so a tiny or negative input still yields a
                ' usable size.
                If T < ConstantTable2.ConstantKeyValue(0) Then T = ConstantTable2.ConstantKeyValue(0)
                P = NumericHelpers.RoundHalfAway(Temp1.N2)
            Case 1
                T = NumericHelpers.RoundHalfAway(Temp1.N1)
                If T < ConstantTable2.ConstantKeyValue(0) Then T = ConstantTable2.ConstantKeyValue(0)
                ' N2 is used as a multiplier on the already floored N1, and Abs keeps the product
                ' non-negative.
                Dim M3 As Double = T * Temp1.N2
                P = Math.Abs(NumericHelpers.RoundHalfAway(M3))
            Case 2
                ' Temp1.N1 still holds the original total at this point, so T is taken from it and
                ' P is the remainder of that total, rounded.
                Dim M3 As Double = (NumericHelpers.RoundHalfAway(Temp1.N1) * Temp1.N2) / ConstantTable2.ConstantKeyValue(10)
                T = Math.Abs(NumericHelpers.RoundHalfAway(M3))
                ' The floor is applied before the remainder is taken, so raising T shrinks P. For
                ' example, if rounded N1 is 100 and M3 rounds to 30, T is 30 and P is 70.
                If T < ConstantTable2.ConstantKeyValue(0) Then T = ConstantTable2.ConstantKeyValue(0)
                P = Math.Abs(NumericHelpers.RoundHalfAway(Temp1.N1) - T)
        End Select

        Temp1.N1 = T
        Temp1.N2 = P

        ' P comes from Abs or rounding and can still fall below KeyValue(0); this gives N2 the
        ' same floor as N1.
        If Temp1.N2 < ConstantTable2.ConstantKeyValue(0) Then Temp1.N2 = ConstantTable2.ConstantKeyValue(0)

        ' An ODType of 0 stores OD and an ODType equal to HashValue(1) stores P1. Any other ODType
        ' leaves that Result cell as it was.
        Select Case Temp1.ODType

            Case 0
                Result(ConstantTable2.ConstantHashValue(1), Temp1.J) = Temp1.OD
            Case ConstantTable2.ConstantHashValue(1)
                Result(ConstantTable2.ConstantHashValue(1), Temp1.J) = Temp1.P1

        End Select

        Result(ConstantTable2.ConstantHashValue(2), Temp1.J) = Temp1.P2
        Result(ConstantTable2.ConstantHashValue(12), Temp1.J) = Temp1.CL
        Result(ConstantTable2.ConstantHashValue(7), Temp1.J) = Temp1.Width
        Result(ConstantTable2.ConstantHashValue(6), Temp1.J) = Temp1.HoldInputPower
        Temp2 = Temp1

    End Sub

    ''' <summary>
    ''' Reads P1, P2, N1, N2, CL, AltHypo and Method from Temp11, and writes the counts in Temp11.P
    ''' plus OD, UCL, LCL and WidthTrial.
    ''' </summary>
    Private Sub Unequal_Complex_Internal_Simulator(ByRef Temp11 As AdjustmentModels.ORCICCType)

        Dim UpperValue As Double
        Dim LowerValue As Double

        With Temp11.P

            ' Each group is split into a part given by its proportion and a complementary part
            ' measured against KeyValue(0). The same four values are copied into FTest because
            ' Methods 0 and 3 to 7 read them from there, while Methods 1 and 2 take them as
            ' arguments.
            .ValueV = Temp11.P1 * Temp11.N1
            .ValueW = (ConstantTable2.ConstantKeyValue(0) - Temp11.P1) * Temp11.N1
            .ValueO = Temp11.P1
            .ValueX = Temp11.P2 * Temp11.N2
            .ValueY = (ConstantTable2.ConstantKeyValue(0) - Temp11.P2) * Temp11.N2
            .ValueP = Temp11.P2
            .FTest.aszb = .ValueV
            .FTest.aszc = .ValueW
            .FTest.aszd = .ValueX
            .FTest.asze = .ValueY
            .N1 = Temp11.N1
            .ValueM = Temp11.N2
            .M1 = .ValueV + .ValueX
            .M2 = .ValueW + .ValueY
            .N = .N1 + .ValueM
            ' This pooled ratio is a Double division, so when both sizes are 0 it yields NaN
            ' instead of raising an error.
            .P = (.ValueV + .ValueX) / (.N1 + .ValueM)
            ' If P2 is 0 or P1 equals KeyValue(0), the denominator is 0 and OD becomes an infinity
            ' or NaN, which then carries into WidthTrial.
            Temp11.OD = Temp11.P1 * (ConstantTable2.ConstantKeyValue(0) - Temp11.P2) / (Temp11.P2 * (ConstantTable2.ConstantKeyValue(0) - Temp11.P1))

            ' AltHypo equal to HashValue(1) measures from OD up to UCL, and HashValue(12) takes
            ' the whole span between the limits. Every other value, including unexpected codes,
            ' measures from LCL up to OD.
            Select Case Temp11.AltHypo

                Case ConstantTable2.ConstantHashValue(1)
                    .ZCritical = Math.Abs(ApproximationMath.StandardNormalQuantile(Temp11.CL))
                    ' aszf is the level handed to the FTest routines, scaled by KeyValue(8).
                    .FTest.aszf = ConstantTable2.ConstantKeyValue(8) * (ConstantTable2.ConstantKeyValue(0) - Temp11.CL)

                    ' Methods 1 and 2 use the critical value in ZCritical. The other methods read their
                    ' limits from FTest, which was given aszf. If the Method value is not listed,
                    ' both limits stay at 0 and the width is computed from those zeros.
                    Select Case Temp11.Method
                        Case 0
                            ' Each code passed to ComputeStratumEstimates is paired with the FTest
                            ' field read right after it, for example HashValue(15) with aszz.
                            ' Changing a code without changing the field would read limits from a
                            ' different routine.
                            ConfidenceLimitCalc.ComputeStratumEstimates(ConstantTable2.ConstantHashValue(15), .FTest)
                            UpperValue = .FTest.aszz.Upper
                            LowerValue = .FTest.aszz.Lower
                        Case 1
                            ' Methods 1 and 2 share one routine and differ only in the code and in
                            ' the target, LimitL or LimitM. Both use the ZCritical value set just
                            ' above.
                            ConfidenceLimitCalc.ComputeIntervalByMethod(ConstantTable2.ConstantHashValue(65), .ValueV, .ValueW, .ValueX, .ValueY, .ZCritical, .LimitL)
                            UpperValue = .LimitL.Upper
                            LowerValue = .LimitL.Lower
                        Case 2
                            ConfidenceLimitCalc.ComputeIntervalByMethod(ConstantTable2.ConstantHashValue(137), .ValueV, .ValueW, .ValueX, .ValueY, .ZCritical, .LimitM)
                            UpperValue = .LimitM.Upper
                            LowerValue = .LimitM.Lower
                        Case 3
                            ConfidenceLimitCalc.ComputeStratumEstimates(ConstantTable2.ConstantHashValue(12), .FTest)
                            ' Method 3 reads its limits from two separate fields, atai and ataj,
                            ' rather than from an Upper/Lower pair.
                            UpperValue = .FTest.atai
                            LowerValue = .FTest.ataj
                        Case 4
                            ConfidenceLimitCalc.ComputeStratumEstimates(ConstantTable2.ConstantHashValue(2), .FTest)
                            UpperValue = .FTest.aszy.Upper
                            LowerValue = .FTest.aszy.Lower
                        Case 5
                            ConfidenceLimitCalc.ComputeStratumEstimates(ConstantTable2.ConstantHashValue(8), .FTest)
                            UpperValue = .FTest.ataa.Upper
                            LowerValue = .FTest.ataa.Lower
                        Case 6
                            ConfidenceLimitCalc.ComputeStratumEstimates(ConstantTable2.ConstantHashValue(0), .FTest)
                            UpperValue = .FTest.aszw.Upper
                            LowerValue = .FTest.aszw.Lower
                        Case 7
                            ConfidenceLimitCalc.ComputeStratumEstimates(ConstantTable2.ConstantHashValue(1), .FTest)
                            UpperValue = .FTest.aszx.Upper
                            LowerValue = .FTest.aszx.Lower
                    End Select

                    Temp11.UCL = UpperValue
                    Temp11.LCL = LowerValue

                    ' This branch uses only UCL, so only UCL is tested against the KeyValue(9)
                    ' marker before the subtraction.
                    If Temp11.UCL <> ConstantTable2.ConstantKeyValue(9) Then
                        Temp11.WidthTrial = Temp11.UCL - Temp11.OD
                    Else
                        Temp11.WidthTrial = ConstantTable2.ConstantKeyValue(9)
                    End If

                Case ConstantTable2.ConstantHashValue(12)
                    ' Unlike the other two branches, this one gives StandardNormalQuantile and aszf a
                    ' level derived differently from CL.
                    .ZCritical = Math.Abs(ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - (ConstantTable2.ConstantKeyValue(0) - Temp11.CL) / ConstantTable2.ConstantKeyValue(8)))
                    ' Here aszf is KeyValue(0) minus CL without the KeyValue(8) factor, and
                    ' ZCritical is taken at KeyValue(0) minus (KeyValue(0) - CL)/KeyValue(8).
                    .FTest.aszf = ConstantTable2.ConstantKeyValue(0) - Temp11.CL

                    Select Case Temp11.Method
                        Case 0
                            ConfidenceLimitCalc.ComputeStratumEstimates(ConstantTable2.ConstantHashValue(15), .FTest)
                            UpperValue = .FTest.aszz.Upper
                            LowerValue = .FTest.aszz.Lower
                        Case 1
                            ConfidenceLimitCalc.ComputeIntervalByMethod(ConstantTable2.ConstantHashValue(65), .ValueV, .ValueW, .ValueX, .ValueY, .ZCritical, .LimitL)
                            UpperValue = .LimitL.Upper
                            LowerValue = .LimitL.Lower
                        Case 2
                            ConfidenceLimitCalc.ComputeIntervalByMethod(ConstantTable2.ConstantHashValue(137), .ValueV, .ValueW, .ValueX, .ValueY, .ZCritical, .LimitM)
                            UpperValue = .LimitM.Upper
                            LowerValue = .LimitM.Lower
                        Case 3
                            ConfidenceLimitCalc.ComputeStratumEstimates(ConstantTable2.ConstantHashValue(12), .FTest)
                            UpperValue = .FTest.atai
                            LowerValue = .FTest.ataj
                        Case 4
                            ConfidenceLimitCalc.ComputeStratumEstimates(ConstantTable2.ConstantHashValue(2), .FTest)
                            UpperValue = .FTest.aszy.Upper
                            LowerValue = .FTest.aszy.Lower
                        Case 5
                            ConfidenceLimitCalc.ComputeStratumEstimates(ConstantTable2.ConstantHashValue(8), .FTest)
                            UpperValue = .FTest.ataa.Upper
                            LowerValue = .FTest.ataa.Lower
                        Case 6
                            ConfidenceLimitCalc.ComputeStratumEstimates(ConstantTable2.ConstantHashValue(0), .FTest)
                            UpperValue = .FTest.aszw.Upper
                            LowerValue = .FTest.aszw.Lower
                        Case 7
                            ConfidenceLimitCalc.ComputeStratumEstimates(ConstantTable2.ConstantHashValue(1), .FTest)
                            UpperValue = .FTest.aszx.Upper
                            LowerValue = .FTest.aszx.Lower
                    End Select

                    Temp11.UCL = UpperValue
                    Temp11.LCL = LowerValue

                    ' VB evaluates this as (UCL = KeyValue(9)) = False, so both limits must differ
                    ' from the marker because the span uses both.
                    If Temp11.UCL = ConstantTable2.ConstantKeyValue(9) = False And Temp11.LCL = ConstantTable2.ConstantKeyValue(9) = False Then
                        ' Abs keeps the span non-negative even if a routine returns its limits in
                        ' reverse order.
                        Temp11.WidthTrial = Math.Abs(Temp11.UCL - Temp11.LCL)
                    Else
                        Temp11.WidthTrial = ConstantTable2.ConstantKeyValue(9)
                    End If

                Case Else
                    ' The critical value and aszf match the HashValue(1) branch; only the width
                    ' rule below differs.
                    .ZCritical = Math.Abs(ApproximationMath.StandardNormalQuantile(Temp11.CL))
                    .FTest.aszf = ConstantTable2.ConstantKeyValue(8) * (ConstantTable2.ConstantKeyValue(0) - Temp11.CL)

                    Select Case Temp11.Method
                        Case 0
                            ConfidenceLimitCalc.ComputeStratumEstimates(ConstantTable2.ConstantHashValue(15), .FTest)
                            UpperValue = .FTest.aszz.Upper
                            LowerValue = .FTest.aszz.Lower
                        Case 1
                            ConfidenceLimitCalc.ComputeIntervalByMethod(ConstantTable2.ConstantHashValue(65), .ValueV, .ValueW, .ValueX, .ValueY, .ZCritical, .LimitL)
                            UpperValue = .LimitL.Upper
                            LowerValue = .LimitL.Lower
                        Case 2
                            ConfidenceLimitCalc.ComputeIntervalByMethod(ConstantTable2.ConstantHashValue(137), .ValueV, .ValueW, .ValueX, .ValueY, .ZCritical, .LimitM)
                            UpperValue = .LimitM.Upper
                            LowerValue = .LimitM.Lower
                        Case 3
                            ConfidenceLimitCalc.ComputeStratumEstimates(ConstantTable2.ConstantHashValue(12), .FTest)
                            UpperValue = .FTest.atai
                            LowerValue = .FTest.ataj
                        Case 4
                            ConfidenceLimitCalc.ComputeStratumEstimates(ConstantTable2.ConstantHashValue(2), .FTest)
                            UpperValue = .FTest.aszy.Upper
                            LowerValue = .FTest.aszy.Lower
                        Case 5
                            ConfidenceLimitCalc.ComputeStratumEstimates(ConstantTable2.ConstantHashValue(8), .FTest)
                            UpperValue = .FTest.ataa.Upper
                            LowerValue = .FTest.ataa.Lower
                        Case 6
                            ConfidenceLimitCalc.ComputeStratumEstimates(ConstantTable2.ConstantHashValue(0), .FTest)
                            UpperValue = .FTest.aszw.Upper
                            LowerValue = .FTest.aszw.Lower
                        Case 7
                            ConfidenceLimitCalc.ComputeStratumEstimates(ConstantTable2.ConstantHashValue(1), .FTest)
                            UpperValue = .FTest.aszx.Upper
                            LowerValue = .FTest.aszx.Lower
                    End Select

                    Temp11.UCL = UpperValue
                    Temp11.LCL = LowerValue

                    If Temp11.UCL <> ConstantTable2.ConstantKeyValue(9) Then
                        ' The width is measured from LCL up to OD.
                        Temp11.WidthTrial = Temp11.OD - Temp11.LCL
                    Else
                        Temp11.WidthTrial = ConstantTable2.ConstantKeyValue(9)
                    End If

            End Select

        End With

    End Sub

    ''' <summary>
    ''' Parses a decimal-places setting. Numeric text is clamped to the range KeyValue(10) through
    ''' KeyValue(149). Text that is not numeric returns GlobalState.SampleSizeCeiling, and that fallback is not
    ''' clamped.
    ''' </summary>
    Private Function VslueOfDec(ByVal VS As Object) As Double
        Dim VS1 As String

        ' Blanks are trimmed and the text is upper-cased before the numeric check, so padded input
        ' is still parsed.
        VS1 = UCase(Trim(CStr(VS)))
        Dim DEC As Double = GlobalState.SampleSizeCeiling

        If NumericHelpers.IsNumericText(VS1) Then

            DEC = CDbl(VS1)

            ' The lower bound is applied first. If KeyValue(10) were above KeyValue(149), the
            ' upper bound would win.
            If DEC < ConstantTable2.ConstantKeyValue(10) Then DEC = ConstantTable2.ConstantKeyValue(10)

            If DEC > ConstantTable2.ConstantKeyValue(149) Then DEC = ConstantTable2.ConstantKeyValue(149)

        End If
        VslueOfDec = DEC

    End Function

End Module
