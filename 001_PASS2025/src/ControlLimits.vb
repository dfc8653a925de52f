''' <summary>
''' Prepares and evaluates a single trial record of type AdjustmentModels.VECIType, and parses
''' bounded numeric input. StoreTrialValues resets the record's iteration fields, writes its
''' settings into column J of NBatches, turns N1 and N2 into two counts according to UseR, and then
''' assigns the record to MinControl. ComputeTrialLimits turns the record's two proportions and
''' counts into cell values and picks a quantile and an interval routine by AltHypo and Method. It
''' reflects the returned bounds into UCL and LCL and derives WidthTrial and RW. Every step compares
''' against ConstantKeyValue(9) as a marker and passes it on instead of computing with it.
''' </summary>
Module ControlLimits

    ''' <summary>
    ''' Resets MaxControl's range counters, records its inputs in column MaxControl.J of NBatches,
    ''' converts N1 and N2 in place, and ends by assigning MaxControl to MinControl.
    ''' </summary>
    Private Sub StoreTrialValues(ByRef MaxControl As AdjustmentModels.VECIType, ByRef MinControl As AdjustmentModels.VECIType, ByRef NBatches(,) As Double)

        Dim P As Double
        Dim L As Double
        Dim Scaled As Double
        Dim i As Integer
        Dim Prec As Integer

        'Range Finish
        MaxControl.Finish = ConstantTable2.ConstantHashValue(0)
        MaxControl.iter = ConstantTable2.ConstantHashValue(0)

        'Set the Range Start
        MaxControl.Old1 = ConstantTable2.ConstantKeyValue(9)
        MaxControl.Old2 = ConstantTable2.ConstantKeyValue(9)
        ' The raw N1 and N2 go into NBatches before the Select below overwrites them, so the array
        ' keeps the entered values while MaxControl keeps the converted counts.
        NBatches(ConstantTable2.ConstantHashValue(15), MaxControl.J) = MaxControl.N1
        NBatches(ConstantTable2.ConstantHashValue(8), MaxControl.J) = MaxControl.N2
        i = MaxControl.UseR
        ' If UseR is not 0, 1 or 2, no case runs and P and L keep their Double default of 0, so N1
        ' becomes 0 and only N2 is raised to the floor afterwards.
        Select Case i
            Case 0
                P = NumericHelpers.RoundHalfAway(MaxControl.N1)
                If P < ConstantTable2.ConstantKeyValue(0) Then P = ConstantTable2.ConstantKeyValue(0)
                L = NumericHelpers.RoundHalfAway(MaxControl.N2)

            ' Here N2 is a multiplier: L is the rounded absolute product of the already floored P
            ' and N2, so the second count scales with the first.
            Case 1
                P = NumericHelpers.RoundHalfAway(MaxControl.N1)
                If P < ConstantTable2.ConstantKeyValue(0) Then P = ConstantTable2.ConstantKeyValue(0)
                L = System.Math.Abs(NumericHelpers.RoundHalfAway(P * MaxControl.N2))

            Case 2
                ' In this mode N2 is a share of N1 scaled by ConstantKeyValue(10). P is that
                ' share, and L is the rest of the rounded N1.
                Scaled = NumericHelpers.RoundHalfAway(MaxControl.N1) * MaxControl.N2 / ConstantTable2.ConstantKeyValue(10)
                P = System.Math.Abs(NumericHelpers.RoundHalfAway(Scaled))
                If P < ConstantTable2.ConstantKeyValue(0) Then P = ConstantTable2.ConstantKeyValue(0)
                ' P plus L equals rounded N1 whenever P does not exceed it; a rounded N1 of 200
                ' and a share P of 30 give L = 170.
                L = System.Math.Abs(NumericHelpers.RoundHalfAway(MaxControl.N1) - P)

        End Select
        MaxControl.N1 = P
        MaxControl.N2 = L

        ' This floor is applied after every UseR case, so case 0 with a small or negative N2 still
        ' ends at ConstantKeyValue(0) or more.
        If MaxControl.N2 < ConstantTable2.ConstantKeyValue(0) Then MaxControl.N2 = ConstantTable2.ConstantKeyValue(0)
        'Put Variables back into Arrays
        Select Case MaxControl.VEtype
            Case 0
                NBatches(ConstantTable2.ConstantHashValue(1), MaxControl.J) = MaxControl.VE
            Case ConstantTable2.ConstantHashValue(1)
                NBatches(ConstantTable2.ConstantHashValue(1), MaxControl.J) = MaxControl.P1
        End Select
        NBatches(ConstantTable2.ConstantHashValue(2), MaxControl.J) = MaxControl.P2
        NBatches(ConstantTable2.ConstantHashValue(12), MaxControl.J) = MaxControl.CL

        ' PrecType chooses whether Width or RW is stored in row ConstantHashValue(7); other values
        ' leave that row as it was.
        Prec = MaxControl.PrecType
        Select Case Prec
            Case 0
                NBatches(ConstantTable2.ConstantHashValue(7), MaxControl.J) = MaxControl.Width
            Case ConstantTable2.ConstantHashValue(1)
                NBatches(ConstantTable2.ConstantHashValue(7), MaxControl.J) = MaxControl.RW
        End Select
        NBatches(ConstantTable2.ConstantHashValue(6), MaxControl.J) = MaxControl.HoldInputPower

        ' Assigned last, so MinControl gets the reset counters and the converted N1 and N2 rather
        ' than the entered ones.
        MinControl = MaxControl

    End Sub

    ''' <summary>
    ''' Builds the interval inputs from P1, P2, N1 and N2, computes the bounds with the routine
    ''' chosen by AltHypo and Method, and stores VE, UCL, LCL, WidthTrial and RW back on Control.
    ''' </summary>
    Private Sub ComputeTrialLimits(ByRef Control As AdjustmentModels.VECIType)

        Dim CL As Integer
        Dim Upper As Double
        Dim Lower As Double
        Dim Hypo As Integer

        With Control.P
            ' V and X are P1·N1 and P2·N2, and W and Y are the complements against
            ' ConstantKeyValue(0). These four cell values feed every interval routine below.
            .ValueV = Control.P1 * Control.N1
            .ValueW = (ConstantTable2.ConstantKeyValue(0) - Control.P1) * Control.N1
            .ValueO = Control.P1
            .ValueX = Control.P2 * Control.N2
            .ValueY = (ConstantTable2.ConstantKeyValue(0) - Control.P2) * Control.N2
            .ValueP = Control.P2
            .FTest.var1 = .ValueV
            .FTest.var2 = .ValueW
            .FTest.varr = .ValueX
            .FTest.vars = .ValueY
            .N1 = Control.N1
            .ValueM = Control.N2

            .M1 = .ValueV + .ValueX
            .M2 = .ValueW + .ValueY
            .N = .N1 + .ValueM
            ' This is the combined proportion (V + X) / (N1 + N2). With both counts at zero,
            ' floating division yields NaN rather than raising an error.
            .P = (.ValueV + .ValueX) / (.N1 + .ValueM)

            ' VE depends on the ratio P1/P2, which is why the interval bounds are later reflected
            ' by subtracting them from ConstantKeyValue(0).
            Control.VE = ConstantTable2.ConstantKeyValue(0) - Control.P1 / Control.P2
            Hypo = Control.AltHypo

            ' The three branches differ only in how ZCritical and Alpha are set and in which side
            ' of the interval defines WidthTrial.
            Select Case Hypo

                Case ConstantTable2.ConstantHashValue(1)
                    ' Abs makes the sign returned by StandardNormalQuantile irrelevant.
                    .ZCritical = System.Math.Abs(ApproximationMath.StandardNormalQuantile(Control.CL))
                    ' Alpha is set on FTest before the Method dispatch because case 5 passes FTest
                    ' as a whole to ComputeStratumEstimates.
                    .FTest.Alpha = ConstantTable2.ConstantKeyValue(8) * (ConstantTable2.ConstantKeyValue(0) - Control.CL)

                    ' The local CL holds the code passed to the interval routine and is separate
                    ' from Control.CL. For a Method outside 0–5, Upper and Lower stay 0.
                    Select Case Control.Method
                        Case 0
                            CL = ConstantTable2.ConstantHashValue(121)
                            ConfidenceLimitCalc.ComputeIntervalByMethod(CL, .ValueV, .ValueW, .ValueX, .ValueY, .ZCritical, .LimitL)
                            Upper = .LimitL.Upper
                            Lower = .LimitL.Lower
                        Case 1
                            CL = ConstantTable2.ConstantHashValue(135)
                            ConfidenceLimitCalc.ComputeIntervalByMethod(CL, .ValueV, .ValueW, .ValueX, .ValueY, .ZCritical, .LimitM)
                            Upper = .LimitM.Upper
                            Lower = .LimitM.Lower
                        Case 2
                            CL = ConstantTable2.ConstantHashValue(148)
                            ConfidenceLimitCalc.ComputeIntervalByMethod(CL, .ValueV, .ValueW, .ValueX, .ValueY, .ZCritical, .LimitN)
                            Upper = .LimitN.Upper
                            Lower = .LimitN.Lower
                        Case 3
                            CL = ConstantTable2.ConstantHashValue(15)
                            ConfidenceLimitCalc.ComputeIntervalByMethod(CL, .ValueV, .ValueW, .ValueX, .ValueY, .ZCritical, .LimitJ)
                            Upper = .LimitJ.Upper
                            Lower = .LimitJ.Lower
                        Case 4
                            CL = ConstantTable2.ConstantHashValue(8)
                            ConfidenceLimitCalc.ComputeConfidenceInterval(CL, .ValueV, .ValueW, .ValueX, .ValueY, .ZCritical, .LimitK)
                            Upper = .LimitK.Upper
                            Lower = .LimitK.Lower
                        Case 5
                            CL = ConstantTable2.ConstantHashValue(12)
                            ' ComputeStratumEstimates reads the FTest fields loaded at the top of
                            ' the With block and returns its bounds in FTest.UCL and FTest.LCL.
                            Call ConfidenceLimitCalc.ComputeStratumEstimates(CL, .FTest)
                            Upper = .FTest.UCL
                            Lower = .FTest.LCL
                    End Select

                    ' The reflection swaps the ends. Lower 0.4 and Upper 0.9 give UCL =
                    ' ConstantKeyValue(0) − 0.4 and LCL = ConstantKeyValue(0) − 0.9, so UCL stays
                    ' the larger one.
                    If Lower <> ConstantTable2.ConstantKeyValue(9) Then
                        Control.UCL = ConstantTable2.ConstantKeyValue(0) - Lower
                    Else
                        Control.UCL = ConstantTable2.ConstantKeyValue(9)
                    End If

                    If Upper <> ConstantTable2.ConstantKeyValue(9) Then
                        Control.LCL = ConstantTable2.ConstantKeyValue(0) - Upper
                    Else
                        Control.LCL = ConstantTable2.ConstantKeyValue(9)
                    End If

                    ' In this branch the width is measured only on the upper side, from VE to UCL.
                    If Control.UCL <> ConstantTable2.ConstantKeyValue(9) Then
                        Control.WidthTrial = Control.UCL - Control.VE
                    Else
                        Control.WidthTrial = ConstantTable2.ConstantKeyValue(9)
                    End If

                Case ConstantTable2.ConstantHashValue(12)
                    ' Unlike the other two branches, this one passes a transformed level to
                    ' StandardNormalQuantile and sets Alpha without the ConstantKeyValue(8) factor.
                    .ZCritical = System.Math.Abs(ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - (ConstantTable2.ConstantKeyValue(0) - Control.CL) / ConstantTable2.ConstantKeyValue(8)))
                    .FTest.Alpha = ConstantTable2.ConstantKeyValue(0) - Control.CL

                    Select Case Control.Method
                        Case 0
                            CL = ConstantTable2.ConstantHashValue(121)
                            ConfidenceLimitCalc.ComputeIntervalByMethod(CL, .ValueV, .ValueW, .ValueX, .ValueY, .ZCritical, .LimitL)
                            Upper = .LimitL.Upper
                            Lower = .LimitL.Lower
                        Case 1
                            CL = ConstantTable2.ConstantHashValue(135)
                            ConfidenceLimitCalc.ComputeIntervalByMethod(CL, .ValueV, .ValueW, .ValueX, .ValueY, .ZCritical, .LimitM)
                            Upper = .LimitM.Upper
                            Lower = .LimitM.Lower
                        Case 2
                            CL = ConstantTable2.ConstantHashValue(148)
                            ConfidenceLimitCalc.ComputeIntervalByMethod(CL, .ValueV, .ValueW, .ValueX, .ValueY, .ZCritical, .LimitN)
                            Upper = .LimitN.Upper
                            Lower = .LimitN.Lower
                        Case 3
                            CL = ConstantTable2.ConstantHashValue(15)
                            ConfidenceLimitCalc.ComputeIntervalByMethod(CL, .ValueV, .ValueW, .ValueX, .ValueY, .ZCritical, .LimitJ)
                            Upper = .LimitJ.Upper
                            Lower = .LimitJ.Lower
                        Case 4
                            CL = ConstantTable2.ConstantHashValue(8)
                            ConfidenceLimitCalc.ComputeConfidenceInterval(CL, .ValueV, .ValueW, .ValueX, .ValueY, .ZCritical, .LimitK)
                            Upper = .LimitK.Upper
                            Lower = .LimitK.Lower
                        Case 5
                            CL = ConstantTable2.ConstantHashValue(12)
                            Call ConfidenceLimitCalc.ComputeStratumEstimates(CL, .FTest)
                            Upper = .FTest.UCL
                            Lower = .FTest.LCL
                    End Select

                    If Lower <> ConstantTable2.ConstantKeyValue(9) Then
                        Control.UCL = ConstantTable2.ConstantKeyValue(0) - Lower
                    Else
                        Control.UCL = ConstantTable2.ConstantKeyValue(9)
                    End If

                    If Upper <> ConstantTable2.ConstantKeyValue(9) Then
                        Control.LCL = ConstantTable2.ConstantKeyValue(0) - Upper
                    Else
                        Control.LCL = ConstantTable2.ConstantKeyValue(9)
                    End If

                    'To get the Width!
                    If (Control.UCL = ConstantTable2.ConstantKeyValue(9)) = ConstantTable2.ConstantHashValue(0) And (Control.LCL = ConstantTable2.ConstantKeyValue(9)) = ConstantTable2.ConstantHashValue(0) Then
                        Control.WidthTrial = System.Math.Abs(Control.UCL - Control.LCL)
                    Else
                        Control.WidthTrial = ConstantTable2.ConstantKeyValue(9)
                    End If

                Case Else
                    .ZCritical = System.Math.Abs(ApproximationMath.StandardNormalQuantile(Control.CL))
                    .FTest.Alpha = ConstantTable2.ConstantKeyValue(8) * (ConstantTable2.ConstantKeyValue(0) - Control.CL)

                    Select Case Control.Method
                        Case 0
                            CL = ConstantTable2.ConstantHashValue(121)
                            ConfidenceLimitCalc.ComputeIntervalByMethod(CL, .ValueV, .ValueW, .ValueX, .ValueY, .ZCritical, .LimitL)
                            Upper = .LimitL.Upper
                            Lower = .LimitL.Lower
                        Case 1
                            CL = ConstantTable2.ConstantHashValue(135)
                            ConfidenceLimitCalc.ComputeIntervalByMethod(CL, .ValueV, .ValueW, .ValueX, .ValueY, .ZCritical, .LimitM)
                            Upper = .LimitM.Upper
                            Lower = .LimitM.Lower
                        Case 2
                            CL = ConstantTable2.ConstantHashValue(148)
                            ConfidenceLimitCalc.ComputeIntervalByMethod(CL, .ValueV, .ValueW, .ValueX, .ValueY, .ZCritical, .LimitN)
                            Upper = .LimitN.Upper
                            Lower = .LimitN.Lower
                        Case 3
                            CL = ConstantTable2.ConstantHashValue(15)
                            ConfidenceLimitCalc.ComputeIntervalByMethod(CL, .ValueV, .ValueW, .ValueX, .ValueY, .ZCritical, .LimitJ)
                            Upper = .LimitJ.Upper
                            Lower = .LimitJ.Lower
                        Case 4
                            CL = ConstantTable2.ConstantHashValue(8)
                            ConfidenceLimitCalc.ComputeConfidenceInterval(CL, .ValueV, .ValueW, .ValueX, .ValueY, .ZCritical, .LimitK)
                            Upper = .LimitK.Upper
                            Lower = .LimitK.Lower
                        Case 5
                            CL = ConstantTable2.ConstantHashValue(12)
                            ConfidenceLimitCalc.ComputeStratumEstimates(CL, .FTest)
                            Upper = .FTest.UCL
                            Lower = .FTest.LCL
                    End Select

                    If Lower <> ConstantTable2.ConstantKeyValue(9) Then
                        Control.UCL = ConstantTable2.ConstantKeyValue(0) - Lower
                    Else
                        Control.UCL = ConstantTable2.ConstantKeyValue(9)
                    End If

                    If Upper <> ConstantTable2.ConstantKeyValue(9) Then
                        Control.LCL = ConstantTable2.ConstantKeyValue(0) - Upper
                    Else
                        Control.LCL = ConstantTable2.ConstantKeyValue(9)
                    End If

                    ' In the default branch the width is measured on the lower side, from LCL up
                    ' to VE.
                    If Control.LCL <> ConstantTable2.ConstantKeyValue(9) Then
                        Control.WidthTrial = Control.VE - Control.LCL
                    Else
                        Control.WidthTrial = ConstantTable2.ConstantKeyValue(9)
                    End If

            End Select
        End With

        'Rel. Width: VE
        If Control.WidthTrial <> ConstantTable2.ConstantKeyValue(9) Then
            ' RW expresses the width as a fraction of VE, so a VE of zero gives an infinite or NaN
            ' result instead of an error.
            Control.RW = Control.WidthTrial / Control.VE
        Else
            Control.RW = ConstantTable2.ConstantKeyValue(9)
        End If

    End Sub

    'Technique to convert string to number

    Private Enum RangeMode
        Abs = 0
        Relative = 1
    End Enum
    Private Enum ChartSlot
        Level0 = 0
        Level1 = 1
        Level2 = 2
        Level3 = 3
        Level4 = 4
        Level5 = 5
        NotApplicable = 6
        Normal1 = 7
        Level8 = 8
        Level9 = 9
        Level10 = 10
        Level11 = 11
        Level12 = 12
        Level13 = 13
        Level14 = 14
        Level15 = 15
        Level16 = 16
    End Enum

    ''' <summary>
    ''' Returns Value as a Double clamped between ConstantKeyValue(10) and ConstantKeyValue(149), or
    ''' GlobalState.MissingValue when the trimmed text does not pass IsNumericText.
    ''' </summary>
    Private Function ParseBoundedValue(ByVal Value As Object) As Double

        Dim Temp As String
        Dim Temp2 As Double

        ' CStr accepts any Object, and the trimmed, upper-cased text is what both IsNumericText
        ' and CDbl see.
        Temp = UCase(Trim(CStr(Value)))

        ' The missing-value result is set first, so any text rejected by the check below returns
        ' it unclamped.
        Temp2 = GlobalState.MissingValue

        If NumericHelpers.IsNumericText(Temp) <> ConstantTable2.ConstantHashValue(0) Then
            ' CDbl parses using the current culture's number format.
            Temp2 = CDbl(Temp)

            ' The lower bound is applied before the upper one, so if ConstantKeyValue(10) exceeded
            ' ConstantKeyValue(149), every numeric input would end at ConstantKeyValue(149).
            If Temp2 < ConstantTable2.ConstantKeyValue(10) Then Temp2 = ConstantTable2.ConstantKeyValue(10)

            If Temp2 > ConstantTable2.ConstantKeyValue(149) Then Temp2 = ConstantTable2.ConstantKeyValue(149)

        End If

        ParseBoundedValue = Temp2

    End Function

End Module
