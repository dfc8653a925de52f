' Packs the scenario values into one parameters array with fixed ConstantHashValue slots, then
' either solves for one unknown with NumericalMethods.SearchRoot or evaluates a closed-form
' expression directly. SolveParameterVector and the search modes of ComputeBoundedOutputs fill the
' same slots in the same way, so SearchRoot always sees one layout, and both read power back from
' slot ConstantHashValue(48) afterwards. EvaluateStatisticPair and mode 0 of ComputeBoundedOutputs
' share the same preparation: two ComputeBoundedValue transforms followed by two
' ComputeVolatilityEstimate calls. ExtractRowValues unpacks one table column into scalars and two
' group sizes, and every routine returns its results through ByRef parameters.
#Region "CUSUM_REPS"
Module FitParameterSolver
	''' <summary>
	''' Modes 1 and 2 solve for auc1 with search selector ConstantHashValue(7), and modes 3 and 4
	''' solve for auc2 with ConstantHashValue(15). The odd mode brackets from the fixed
	''' ConstantKeyValue(1174) up to the other value times ConstantKeyValue(81). The even mode
	''' brackets from the other value times ConstantKeyValue(1175) up to the fixed
	''' ConstantKeyValue(96). Any other mode leaves every ByRef argument unchanged.
	''' </summary>
	Public Sub SolveParameterVector(ByRef mode As Integer, ByRef auc1 As Double, ByRef auc2 As Double, ByRef n1 As Double, ByRef n2 As Double, ByRef ratio As Double, ByRef alpha As Double, ByRef power As Double, ByRef settings As PowerTypes.PassROC2Type, ByRef panel As PASS_2025.PanelFrm)

		Dim upperBound As Double
		Dim tolerance As Double
		Dim lowerBound As Double
		Dim parameters(ConstantTable2.ConstantHashValue(18) - 1) As Double

		' Both auc1 and auc2 are stored even in modes that solve for one of them, so the caller's
		' value for the unknown is still in the array when SearchRoot runs.
		parameters(ConstantTable2.ConstantHashValue(1)) = auc1
		parameters(ConstantTable2.ConstantHashValue(2)) = auc2
		parameters(ConstantTable2.ConstantHashValue(12)) = n1
		parameters(ConstantTable2.ConstantHashValue(7)) = n2
		parameters(ConstantTable2.ConstantHashValue(15)) = ratio
		parameters(ConstantTable2.ConstantHashValue(8)) = alpha
		parameters(ConstantTable2.ConstantHashValue(6)) = power
		parameters(ConstantTable2.ConstantHashValue(24)) = settings.AltHypo
		parameters(ConstantTable2.ConstantHashValue(25)) = settings.B
		parameters(ConstantTable2.ConstantHashValue(4)) = settings.FPR1
		parameters(ConstantTable2.ConstantHashValue(3)) = settings.FPR2
		parameters(ConstantTable2.ConstantHashValue(31)) = settings.DataType
		tolerance = ConstantTable2.ConstantKeyValue(29)

		Select Case mode
			Case 1
				lowerBound = ConstantTable2.ConstantKeyValue(1174)
				upperBound = auc2 * ConstantTable2.ConstantKeyValue(81)
				auc1 = NumericalMethods.SearchRoot(ConstantTable2.ConstantHashValue(7), ConstantTable2.ConstantHashValue(0), lowerBound, upperBound, tolerance, parameters, settings.MaxIters, panel)
				' The caller's target power is replaced by whatever slot ConstantHashValue(48)
				' holds once SearchRoot returns.
				power = parameters(ConstantTable2.ConstantHashValue(48))
			Case 2
				lowerBound = auc2 * ConstantTable2.ConstantKeyValue(1175)
				upperBound = ConstantTable2.ConstantKeyValue(96)
				auc1 = NumericalMethods.SearchRoot(ConstantTable2.ConstantHashValue(7), ConstantTable2.ConstantHashValue(0), lowerBound, upperBound, tolerance, parameters, settings.MaxIters, panel)
				power = parameters(ConstantTable2.ConstantHashValue(48))
			Case 3
				lowerBound = ConstantTable2.ConstantKeyValue(1174)
				upperBound = auc1 * ConstantTable2.ConstantKeyValue(81)
				auc2 = NumericalMethods.SearchRoot(ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(0), lowerBound, upperBound, tolerance, parameters, settings.MaxIters, panel)
				power = parameters(ConstantTable2.ConstantHashValue(48))
			Case 4
				lowerBound = auc1 * ConstantTable2.ConstantKeyValue(1175)
				upperBound = ConstantTable2.ConstantKeyValue(96)
				auc2 = NumericalMethods.SearchRoot(ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(0), lowerBound, upperBound, tolerance, parameters, settings.MaxIters, panel)
				power = parameters(ConstantTable2.ConstantHashValue(48))
		End Select
	End Sub


    ''' <summary>
    ''' Rows ConstantHashValue(1), (2), (12) and (7) go straight to value1 through value4. Row
    ''' ConstantHashValue(15) gives the first size, and row ConstantHashValue(8) is read as a second
    ''' size, a multiplier or a part of ConstantKeyValue(10), depending on settings.UseR. A UseR
    ''' outside 0 to 2 keeps the incoming size1, size2 and sizeRatio, but size2 is still clamped
    ''' afterwards.
    ''' </summary>
    Public Sub ExtractRowValues(ByRef status As Integer, ByRef flag As Integer, ByRef column As Integer, ByRef result1 As Double, ByRef result2 As Double, ByRef value1 As Double, ByRef value2 As Double, ByRef value3 As Double, ByRef value4 As Double, ByRef size1 As Double, ByRef size2 As Double, ByRef sizeRatio As Double, ByRef table(,) As Double, ByRef offset As Double, ByRef settings As PowerTypes.PassROC2Type)

        status = ConstantTable2.ConstantHashValue(0)
        flag = ConstantTable2.ConstantHashValue(0)
        value1 = table(ConstantTable2.ConstantHashValue(1), column)
        value2 = table(ConstantTable2.ConstantHashValue(2), column)
        value3 = table(ConstantTable2.ConstantHashValue(12), column)
        value4 = table(ConstantTable2.ConstantHashValue(7), column)

        Select Case settings.UseR
            Case 0
                size1 = NumericHelpers.RoundHalfAway(table(ConstantTable2.ConstantHashValue(15), column))
                If size1 < ConstantTable2.ConstantKeyValue(0) Then size1 = ConstantTable2.ConstantKeyValue(0)
                size2 = NumericHelpers.RoundHalfAway(table(ConstantTable2.ConstantHashValue(8), column))
                ' The ratio is taken after size1 is clamped but before size2 is, so a size2 below
                ' ConstantKeyValue(0) enters the ratio unclamped.
                sizeRatio = size2 / size1
            Case 1
                size1 = NumericHelpers.RoundHalfAway(table(ConstantTable2.ConstantHashValue(15), column))
                If size1 < ConstantTable2.ConstantKeyValue(0) Then size1 = ConstantTable2.ConstantKeyValue(0)
                size2 = Math.Abs(NumericHelpers.RoundHalfAway(size1 * table(ConstantTable2.ConstantHashValue(8), column)))
                sizeRatio = table(ConstantTable2.ConstantHashValue(8), column)
            Case 2
                ' size1 is the row ConstantHashValue(8) share of ConstantKeyValue(10) applied to
                ' the rounded total. The next line takes size2 from the unrounded row
                ' ConstantHashValue(15) value.
                size1 = Math.Abs(NumericHelpers.RoundHalfAway(NumericHelpers.RoundHalfAway(table(ConstantTable2.ConstantHashValue(15), column)) * table(ConstantTable2.ConstantHashValue(8), column) / ConstantTable2.ConstantKeyValue(10)))

                If size1 < ConstantTable2.ConstantKeyValue(0) Then size1 = ConstantTable2.ConstantKeyValue(0)
                size2 = Math.Abs(table(ConstantTable2.ConstantHashValue(15), column) - size1)
                sizeRatio = (ConstantTable2.ConstantKeyValue(10) - table(ConstantTable2.ConstantHashValue(8), column)) / table(ConstantTable2.ConstantHashValue(8), column)
        End Select

        If size2 < ConstantTable2.ConstantKeyValue(0) Then size2 = ConstantTable2.ConstantKeyValue(0)
        offset = ConstantTable2.ConstantKeyValue(0) - value4

        ' Both results start at ConstantKeyValue(9), the same value ComputeBoundedOutputs writes
        ' into a size it cannot compute.
        result1 = ConstantTable2.ConstantKeyValue(9)
        result2 = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Takes the absolute gap between the two transformed values, scales it by the square root of
    ''' sampleSize, subtracts zAlpha * deviation2 and divides by deviation1 before taking the normal
    ''' tail. zAlpha always comes from the ConstantKeyValue(0) - alpha quantile. settings.AltHypo
    ''' only affects the last step, where any value other than ConstantHashValue(1) multiplies the
    ''' tail by ConstantKeyValue(8).
    ''' </summary>
    Public Sub EvaluateStatisticPair(ByRef auc1 As Double, ByRef auc2 As Double, ByRef sampleSize As Double, ByRef reserved As Double, ByRef ratio As Double, ByRef power As Double, ByRef alpha As Double, ByRef settings As PowerTypes.PassROC2Type, ByRef panel As PASS_2025.PanelFrm)

        Dim transformed1 As Double
        Dim deviation1 As Double
        Dim zAlpha As Double
        Dim deviation2 As Double
        Dim transformed2 As Double
        Dim statistic As Double
        Dim confidence As Double

        confidence = ConstantTable2.ConstantKeyValue(0) - alpha

        zAlpha = ApproximationMath.StandardNormalQuantile(confidence)
        transformed1 = ModelFormulas.ComputeBoundedValue(auc1, settings.FPR1, settings.FPR2)
        transformed2 = ModelFormulas.ComputeBoundedValue(auc2, settings.FPR1, settings.FPR2)
        ' deviation1 belongs to transformed1 and deviation2 to transformed2, and they play
        ' different roles below: deviation2 scales the critical offset and deviation1 is the
        ' divisor.
        deviation1 = ModelFormulas.ComputeVolatilityEstimate(settings.DataType, transformed1, ratio, settings.B, settings.FPR1, settings.FPR2, settings.MaxIters, panel)
        deviation2 = ModelFormulas.ComputeVolatilityEstimate(settings.DataType, transformed2, ratio, settings.B, settings.FPR1, settings.FPR2, settings.MaxIters, panel)

        ' Both deviations must be computed before this check. On this early return, power is
        ' set to ConstantKeyValue(0) and alpha is left as passed in.
        If deviation2 <= ConstantTable2.ConstantKeyValue(5) Or transformed1 = transformed2 Then
            power = ConstantTable2.ConstantKeyValue(0)
            Return
        End If

        ' Because of the absolute gap, the sign of transformed1 - transformed2 does not matter.
        ' Each deviation is still tied to its own input, so swapping auc1 and auc2 can change the
        ' result.
        statistic = Math.Abs(transformed1 - transformed2) * Math.Sqrt(sampleSize) - zAlpha * deviation2

        If deviation1 > ConstantTable2.ConstantKeyValue(5) Then
            statistic = statistic / deviation1
            If settings.AltHypo = ConstantTable2.ConstantHashValue(1) Then
                power = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(statistic)
            Else
                power = ConstantTable2.ConstantKeyValue(8) * (ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(statistic))
            End If
        Else
            power = ConstantTable2.ConstantKeyValue(0)
        End If

    End Sub


    ''' <summary>
    ''' Mode 0 solves the sample size in closed form and checks it with
    ''' OptionMath.ComputePriceBounds. Modes 1 and 2 search for n1 or n2 with SearchRoot, and any
    ''' other mode leaves all ByRef arguments unchanged.
    ''' </summary>
    Public Sub ComputeBoundedOutputs(ByRef mode As Integer, ByRef auc1 As Double, ByRef auc2 As Double, ByRef n1 As Double, ByRef n2 As Double, ByRef ratio As Double, ByRef alpha As Double, ByRef power As Double, ByRef settings As PowerTypes.PassROC2Type, ByRef panel As PASS_2025.PanelFrm)

        Dim achievedPower As Double
        Dim transformed1 As Double
        Dim transformed2 As Double
        Dim deviation1 As Double
        Dim zAlpha, deviation2 As Double
        Dim zBeta As Double
        Dim betaProbability As Double
        Dim parameters(ConstantTable2.ConstantHashValue(18) - 1) As Double

        Select Case mode
            Case 0
                transformed1 = ModelFormulas.ComputeBoundedValue(auc1, settings.FPR1, settings.FPR2)
                transformed2 = ModelFormulas.ComputeBoundedValue(auc2, settings.FPR1, settings.FPR2)
                deviation1 = ModelFormulas.ComputeVolatilityEstimate(settings.DataType, transformed1, ratio, settings.B, settings.FPR1, settings.FPR2, settings.MaxIters, panel)
                deviation2 = ModelFormulas.ComputeVolatilityEstimate(settings.DataType, transformed2, ratio, settings.B, settings.FPR1, settings.FPR2, settings.MaxIters, panel)

                ' This check runs before any quantile is taken. Besides the deviation1 threshold,
                ' it keeps the division by transformed1 - transformed2 below from seeing zero, and
                ' power keeps the caller's value on this exit.
                If deviation1 <= ConstantTable2.ConstantKeyValue(5) Or transformed1 = transformed2 Then

                    n1 = ConstantTable2.ConstantKeyValue(9)
                    n2 = ConstantTable2.ConstantKeyValue(9)
                    Exit Sub

                End If

                zAlpha = OptionMath.EvaluateNormalizedLog(alpha, settings.AltHypo)
                betaProbability = ConstantTable2.ConstantKeyValue(0) - power
                zBeta = ApproximationMath.StandardNormalQuantile(betaProbability)
                ' The unknown size is the square of (zAlpha*deviation1 +
                ' zBeta*deviation2)/(transformed1 - transformed2), and squaring removes the sign
                ' so Int acts as a floor. Example: a quotient of 9.7 gives n1 = Int(94.09) = 94,
                ' and with ratio 1.5, n2 = Int(141) = 141.
                n1 = (zAlpha * deviation1 + zBeta * deviation2) / (transformed1 - transformed2)
                n1 = Int(n1 * n1)
                n2 = Int(ratio * n1)
                OptionMath.ComputePriceBounds(auc1, auc2, n1, n2, ratio, alpha, achievedPower, settings.AltHypo, settings.B, settings.FPR1, settings.FPR2, settings.DataType, settings.MaxIters, panel)

                ' If the recomputed power exceeds the target, n1 grows by ConstantKeyValue(0), n2
                ' is rebuilt from it, and the check repeats with power itself in the output
                ' position. Otherwise power is replaced by achievedPower.
                If achievedPower > power Then
                    n1 = n1 + ConstantTable2.ConstantKeyValue(0)
                    n2 = Int(ratio * n1)
                    OptionMath.ComputePriceBounds(auc1, auc2, n1, n2, ratio, alpha, power, settings.AltHypo, settings.B, settings.FPR1, settings.FPR2, settings.DataType, settings.MaxIters, panel)
                Else
                    power = achievedPower
                End If

            Case 1, 2
                parameters(ConstantTable2.ConstantHashValue(1)) = auc1
                parameters(ConstantTable2.ConstantHashValue(2)) = auc2
                parameters(ConstantTable2.ConstantHashValue(12)) = n1
                parameters(ConstantTable2.ConstantHashValue(7)) = n2
                parameters(ConstantTable2.ConstantHashValue(15)) = ratio
                parameters(ConstantTable2.ConstantHashValue(8)) = alpha
                parameters(ConstantTable2.ConstantHashValue(6)) = power
                parameters(ConstantTable2.ConstantHashValue(24)) = settings.AltHypo
                parameters(ConstantTable2.ConstantHashValue(25)) = settings.B
                parameters(ConstantTable2.ConstantHashValue(4)) = settings.FPR1
                parameters(ConstantTable2.ConstantHashValue(3)) = settings.FPR2
                parameters(ConstantTable2.ConstantHashValue(31)) = settings.DataType

                If mode = ConstantTable2.ConstantHashValue(1) Then
                    ' The search runs between ConstantKeyValue(8) and GlobalState.SampleSizeCeiling, and power
                    ' comes back through slot ConstantHashValue(48).
                    n1 = NumericalMethods.SearchRoot(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(8), GlobalState.SampleSizeCeiling, ConstantTable2.ConstantKeyValue(0), parameters, settings.MaxIters, panel)
                    power = parameters(ConstantTable2.ConstantHashValue(48))
                    ' A solved n1 at or below ConstantKeyValue(5) is treated as a failed search,
                    ' so n1 and ratio both become ConstantKeyValue(9). Otherwise ratio is rebuilt
                    ' from the caller's n2 and the new n1.
                    If n1 > ConstantTable2.ConstantKeyValue(5) Then
                        ratio = n2 / n1
                    Else
                        n1 = ConstantTable2.ConstantKeyValue(9)
                        ratio = ConstantTable2.ConstantKeyValue(9)
                    End If
                Else
                    ' Here n1 keeps the caller's value, so the success branch divides the solved
                    ' n2 by that fixed n1.
                    n2 = NumericalMethods.SearchRoot(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(8), GlobalState.SampleSizeCeiling, ConstantTable2.ConstantKeyValue(0), parameters, settings.MaxIters, panel)
                    power = parameters(ConstantTable2.ConstantHashValue(48))
                    If n2 > ConstantTable2.ConstantKeyValue(5) Then
                        ratio = n2 / n1
                    Else
                        n2 = ConstantTable2.ConstantKeyValue(9)
                        ratio = ConstantTable2.ConstantKeyValue(9)
                    End If
                End If
        End Select
    End Sub
End Module
#End Region
