Imports Extreme.Statistics
Imports Extreme.Mathematics                  ' Extreme Optimization Mathematics Library classes 
Imports Extreme.Mathematics.Optimization     ' Extreme Optimization Mathematics Library classes
Imports Extreme.Mathematics.Optimization.TestProblems

Module SectionSolver3
    ' Analysis:  Power

    Private Sub ComputeStandardError(ByRef inputs As PassStructures.PrecisionInputs)
        'Purpose:   Compute the standard error and the critical value.
        '           Called by LoadPowerInputs.
        inputs.StdErrDiff = inputs.CommonSD * System.Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / inputs.N1 + ConstantTable2.ConstantKeyValue(0) / inputs.N2)

        'Compute z_Alpha
        Select Case inputs.HypothesisKind
            Case 0
                inputs.A = ConstantTable2.ConstantKeyValue(0) - inputs.Alpha / ConstantTable2.ConstantKeyValue(8)

            ' An HypothesisKind that matches neither case leaves A at whatever value it already held.
            Case ConstantTable2.ConstantHashValue(1)
                inputs.A = ConstantTable2.ConstantKeyValue(0) - inputs.Alpha

        End Select
        inputs.CriticalZ = ApproximationMath.StandardNormalQuantile(inputs.A)
        inputs.CriticalDiff = inputs.CriticalZ * inputs.StdErrDiff
    End Sub

    ''' <summary>
    ''' Normal approximation: z = (|CriticalZ| * phi - arxr) / sqrt(phi^2 + arxt^2), where phi^2 scales
    ''' CommonSD^2 by the group-size ratio.
    ''' </summary>
    Private Sub ComputePower(ByRef inputs As PassStructures.PrecisionInputs)
        Dim totalN As Double
        Dim ratioFactor As Double
        Dim scaledN As Double
        Dim numerator As Double
        Dim denominator As Double
        Dim zValue As Double

        'n ratio
        Dim nRatio As Double = inputs.N1 / inputs.N2

        'D
        totalN = inputs.N1 + inputs.N2
        ratioFactor = (ConstantTable2.ConstantKeyValue(0) + nRatio) ^ ConstantTable2.ConstantKeyValue(8)
        scaledN = nRatio * totalN

        'phi square
        Dim phiSquare As Double = inputs.CommonSD * inputs.CommonSD * ratioFactor / scaledN

        'phi
        Dim phi As Double = System.Math.Sqrt(phiSquare)
        ' The critical value enters only as a magnitude, so the sign returned by StandardNormalQuantile
        ' does not change the result.
        numerator = System.Math.Abs(inputs.CriticalZ) * phi - inputs.arxr
        denominator = System.Math.Sqrt(System.Math.Abs(phiSquare + inputs.arxt * inputs.arxt))

        zValue = numerator / denominator
        inputs.CalculatedBeta = ApproximationMath.StandardNormalCdf(zValue)
        ' CalculatedPower is the value CheckConvergence compares against the target Power.
        inputs.CalculatedPower = ConstantTable2.ConstantKeyValue(0) - inputs.CalculatedBeta
    End Sub

    Private Sub LoadPowerInputs(ByRef inputs As PassStructures.PrecisionInputs, ByRef grid(,) As Double, ByRef settings As PassStructures.EquivalenceInputSet)
        'Purpose:   Put Power Input into Power Module; Do Calculations
        Dim design As Integer
        Dim sizeOption As Integer
        Dim zAlpha As Double

        ' SearchDone is the stop flag that CheckConvergence sets to -1.
        inputs.SearchDone = ConstantTable2.ConstantHashValue(0)

        'Set counter to 0
        inputs.IterationNo = ConstantTable2.ConstantHashValue(0)

        'Div M or R
        inputs.arxr = grid(ConstantTable2.ConstantHashValue(15), inputs.GridColumn)

        inputs.HypothesisKind = CInt(settings.AltHypo)

        ' Standard deviation
        inputs.CommonSD = grid(ConstantTable2.ConstantHashValue(8), inputs.GridColumn)

        inputs.arxl = settings.arym
        design = inputs.arxl

        Select Case design
            Case 0
                inputs.arxt = grid(ConstantTable2.ConstantHashValue(6), inputs.GridColumn)
                ' arxt becomes a divisor only when it is above ConstantKeyValue(5).
                If inputs.arxt > ConstantTable2.ConstantKeyValue(5) Then
                    inputs.arxu = ApproximationMath.StandardNormalCdf(-inputs.arxr / inputs.arxt)
                Else
                    inputs.arxu = ConstantTable2.ConstantKeyValue(5)
                End If

            ' This design takes arxu as input and derives arxt from it, the reverse of design 0.
            ' Inputs at or above ConstantKeyValue(11) are replaced by ConstantKeyValue(34) before
            ' inversion.
            Case ConstantTable2.ConstantHashValue(1)
                inputs.arxu = grid(ConstantTable2.ConstantHashValue(6), inputs.GridColumn)
                If inputs.arxu <= ConstantTable2.ConstantKeyValue(5) Then
                    inputs.arxu = ConstantTable2.ConstantKeyValue(5)
                    inputs.arxt = ConstantTable2.ConstantKeyValue(5)
                ElseIf inputs.arxu < ConstantTable2.ConstantKeyValue(11) Then
                    zAlpha = ApproximationMath.StandardNormalQuantile(inputs.arxu)
                    inputs.arxt = System.Math.Abs(inputs.arxr / zAlpha)
                Else
                    zAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(34))
                    inputs.arxt = System.Math.Abs(inputs.arxr / zAlpha)
                End If
        End Select

        ' Alpha
        inputs.Alpha = grid(ConstantTable2.ConstantHashValue(2), inputs.GridColumn)

        inputs.EnteredBeta = grid(ConstantTable2.ConstantHashValue(1), inputs.GridColumn)
        sizeOption = settings.AllocationMode

        'Read sample size information
        Select Case sizeOption

            Case 0
                ' Fix truncates toward zero, so a fractional size loses its fraction and is not
                ' rounded.
                inputs.N1 = Fix(grid(ConstantTable2.ConstantHashValue(12), inputs.GridColumn))

                ' Keep N1 at or above its lower bound
                If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
                    inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                inputs.N2 = Fix(grid(ConstantTable2.ConstantHashValue(7), inputs.GridColumn)) 'Sample size group 2.

            Case 1
                ' Ratio of sample sizes specified.
                inputs.N1 = Fix(grid(ConstantTable2.ConstantHashValue(12), inputs.GridColumn))

                ' Keep N1 at or above its lower bound
                If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
                    inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                inputs.N2 = System.Math.Abs(NumericHelpers.RoundHalfAway(inputs.N1 * grid(ConstantTable2.ConstantHashValue(7), inputs.GridColumn))) 'Sample size group 2.

            ' N1 comes from the rounded total, but N2 subtracts it from the unrounded grid
            ' value, so both are truncated afterwards. Abs keeps N2 non-negative when the
            ' clamped N1 exceeds the total.
            Case 2
                ' Compute N1 and N2 from Total N
                inputs.N1 = System.Math.Abs(NumericHelpers.RoundHalfAway(NumericHelpers.RoundHalfAway(grid(ConstantTable2.ConstantHashValue(12), inputs.GridColumn)) * grid(ConstantTable2.ConstantHashValue(7), inputs.GridColumn) / ConstantTable2.ConstantKeyValue(10)))

                ' Keep N1 at or above its lower bound
                If inputs.N1 < ConstantTable2.ConstantKeyValue(0) Then
                    inputs.N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                inputs.N2 = System.Math.Abs(grid(ConstantTable2.ConstantHashValue(12), inputs.GridColumn) - inputs.N1) 'Sample size group 2.

                'Ensure that fractional N will not occur in simulation.
                inputs.N1 = Fix(inputs.N1)
                inputs.N2 = Fix(inputs.N2)

        End Select

        ' This clamp applies to every size option before N2 is used as a divisor.
        If inputs.N2 < ConstantTable2.ConstantKeyValue(0) Then
            inputs.N2 = ConstantTable2.ConstantKeyValue(0)
        End If

        inputs.Power = ConstantTable2.ConstantKeyValue(0) - inputs.EnteredBeta

        ' Runs only after N1, N2, CommonSD, Alpha and HypothesisKind are set, since all of them feed the
        ' standard error and critical value.
        ComputeStandardError(inputs)
        inputs.LastTrial = ConstantTable2.ConstantKeyValue(9)
        inputs.TrialBeforeLast = ConstantTable2.ConstantKeyValue(9)
    End Sub

    Private Sub CheckConvergence(ByRef inputs As PassStructures.PrecisionInputs, ByRef panel As PASS_2025.PanelFrm)
        'This performs tasks that occur at the end of the power calculations.
        Dim isAbove As Integer = CInt(inputs.Power - inputs.CalculatedPower > ConstantTable2.ConstantKeyValue(5))
        Dim isBelow As Integer

        isBelow = CInt(inputs.Power - inputs.CalculatedPower < ConstantTable2.ConstantKeyValue(5))

        ' When aryf equals ConstantHashValue(2) the flags trade places, so excess power raises
        ' SearchLow instead of lowering SearchHigh.
        If inputs.aryf = ConstantTable2.ConstantHashValue(2) Then
            NumericHelpers.SwapInts(isAbove, isBelow)
        End If

        ' Is power greater than desired?
        If isAbove <> 0 Then
            If inputs.SearchHigh > inputs.SearchTrial Then inputs.SearchHigh = inputs.SearchTrial
        ElseIf isBelow <> 0 Then
            If inputs.SearchLow < inputs.SearchTrial Then inputs.SearchLow = inputs.SearchTrial
        Else
            ' Power is close.
            inputs.SearchDone = -1
        End If

        ' TrialBeforeLast holds the SearchTrial value from two calls back, so a repeat means the search is cycling
        ' between two values and stops.
        If inputs.TrialBeforeLast = inputs.SearchTrial Then inputs.SearchDone = -1

        'Has max iterations been exceeded.
        If inputs.IterationNo > inputs.IterationMax Then
            inputs.SearchDone = -1
        End If

        ' LastTrial moves into TrialBeforeLast before LastTrial is overwritten. In the other order both would hold
        ' SearchTrial, and the check above would compare with the previous value instead of the one two
        ' calls back.
        inputs.TrialBeforeLast = inputs.LastTrial
        inputs.LastTrial = inputs.SearchTrial

        RichTextFormatter.InsertTaggedText(panel.RichTextBox_Notes, StringTable.GetString(743458) & CStr(inputs.IterationNo) & StringTable.GetString(744147) & CStr(inputs.SearchLow) & StringTable.GetString(742716) & CStr(inputs.SearchHigh))
    End Sub

    Private Enum PhaseKind As Integer
        Idle = 0
        Ready = 1
        Waiting = 2
        Active = 3
        Paused = 4
        Stopped = 5
        Closed = 6
        Reset = 7
        Finished = 8
        Failed = 9
    End Enum

    Private Enum LayoutKind As Integer
        Standard = 1
        Extended = 14
        Compact = 2
        Wide = 3
        Narrow = 11
        Tall = 4
        [Short] = 5
        Dense = 6
        Sparse = 7
        Sample = 8
        Preview = 9
        Final = 10
        Hidden = 15
        Bold = 12
        Italic = 13
    End Enum
End Module
