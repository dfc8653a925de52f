' Turns one column of a numeric table into the inputs of a power calculation, chooses the
' direction of the alternative hypothesis, computes power for that direction and builds the
' matching hypothesis text. AltHypoCalculations works with a Student t critical value and the
' noncentral t distribution, while AltHypoAnalysis uses a standard normal approximation and splits
' paired parameters through ResolveParameterPair. The direction written by SetSearchDirection is
' the value that the power functions and both text builders switch on. All results come back
' through ByRef arguments or return values, and the limits and markers come from ConstantTable2.
' Imports System.Math lets Abs and Sqrt be called unqualified.
Imports System.Math

Module AltHypoCalculations

    ''' <summary>
    ''' Reads one table column into named outputs by row: row 1 to firstValue, row 2 to columnValue,
    ''' row 3 to clampedValue, row 4 to scaledValue and row 5 to sourceValue. Rows 6 and 7 are read
    ''' only for some test codes. The caller gets every result through ByRef, and status and
    ''' errorCode are always reset to 0.
    ''' </summary>
    Private Sub LoadTestColumnValues(ByRef testCode As Integer, ByRef status As Integer, ByRef errorCode As Integer, ByRef column As Integer, ByRef lowerLimit As Double, ByRef upperLimit As Double, ByRef firstValue As Double, ByRef secondValue As Double, ByRef thirdValue As Double, ByRef scaledValue As Double, ByRef sourceValue As Double, ByRef clampedValue As Double, ByRef columnValue As Double, ByRef table(,) As Double, ByRef complement As Double, ByRef props As PowerTypes.PassProp1Type, ByRef scaleFlag As Integer, ByRef scaleDivisor As Double)

        status = 0
        errorCode = 0

        columnValue = table(2, column)
        clampedValue = table(3, column)
        ' Values below ConstantKeyValue(0) are raised to it, so clampedValue is never below
        ' ConstantKeyValue(0).
        If clampedValue < ConstantTable2.ConstantKeyValue(0) Then
            clampedValue = ConstantTable2.ConstantKeyValue(0)
        End If

        scaledValue = table(4, column)
        ' Any nonzero flag divides. A scaleDivisor of zero gives Infinity or NaN under Double
        ' division and raises no exception.
        If scaleFlag <> 0 Then
            scaledValue = scaledValue / scaleDivisor
        End If

        sourceValue = table(5, column)
        ' The complement is taken from the raw row 5 value, which is not clamped.
        complement = ConstantTable2.ConstantKeyValue(0) - sourceValue
        firstValue = table(1, column)

        ' The test code is taken relative to ConstantHashValue(3213). Only offsets 0 to 3 assign
        ' anything here, and only offset 3 writes secondValue. Other offsets leave secondValue and
        ' thirdValue as the caller passed them.
        Select Case testCode - ConstantTable2.ConstantHashValue(3213)
            Case 0
                thirdValue = ConstantTable2.ConstantKeyValue(5)
            Case 1, 2
                thirdValue = table(6, column)
            Case 3
                secondValue = table(7, column)
                thirdValue = table(6, column)
        End Select

        ' Both limits always get the same ConstantKeyValue(9) value, whatever the column holds.
        lowerLimit = ConstantTable2.ConstantKeyValue(9)
        upperLimit = ConstantTable2.ConstantKeyValue(9)

    End Sub

    ''' <summary>
    ''' Divides alpha by divisor, takes the t critical value at degrees firstCount*(secondCount -
    ''' ConstantKeyValue(0)) and returns the upper tail of the noncentral t beyond it for the chosen
    ''' direction. The result is clamped between ConstantKeyValue(5) and ConstantKeyValue(0).
    ''' </summary>
    Private Function ComputeApproximatePower(ByRef direction As Enums._AltHypoDirection2, ByRef firstCount As Double, ByRef secondCount As Double, ByRef upperBound As Double, ByRef lowerBound As Double, ByRef mean As Double, ByRef sigma As Double, ByRef alpha As Double, ByRef divisor As Integer) As Double

        Dim degrees As Double = firstCount * (secondCount - ConstantTable2.ConstantKeyValue(0))
        Dim adjustedAlpha, criticalValue, power, shift As Double

        adjustedAlpha = alpha / divisor
        ' Abs makes the critical value positive whatever sign StudentTQuantile returns. The
        ' Equivalence branch depends on this when it negates the value.
        criticalValue = Abs(ApproximationMath.StudentTQuantile(adjustedAlpha, degrees))

        Select Case direction
            Case Enums._AltHypoDirection2.NotSet, Enums._AltHypoDirection2.TwoSided
                ' With firstCount 4, secondCount 9, mean 0.5 and sigma 1, the shift is
                ' Sqrt(36)*0.5/1 = 3. Abs makes the two-sided shift ignore the sign of mean.
                shift = Sqrt(firstCount * secondCount) * Abs(mean) / sigma
                power = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.NoncentralTCdf(criticalValue, degrees, shift)
            Case Enums._AltHypoDirection2.Up
                ' Up measures how far mean lies above lowerBound, and Down below measures how far
                ' lowerBound lies above mean. Both use lowerBound, so the shift is positive when
                ' mean sits on the tested side.
                shift = Sqrt(firstCount * secondCount) * (mean - lowerBound) / sigma
                power = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.NoncentralTCdf(criticalValue, degrees, shift)
            Case Enums._AltHypoDirection2.Down
                shift = Sqrt(firstCount * secondCount) * (lowerBound - mean) / sigma
                power = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.NoncentralTCdf(criticalValue, degrees, shift)
            Case Enums._AltHypoDirection2.Equivalence
                ' Equivalence runs two one-sided tests at the full alpha, so the critical value is
                ' recomputed without the divisor.
                adjustedAlpha = alpha
                criticalValue = Abs(ApproximationMath.StudentTQuantile(adjustedAlpha, degrees))
                shift = Sqrt(firstCount * secondCount) * (lowerBound - mean) / sigma
                power = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.NoncentralTCdf(criticalValue, degrees, shift)
                ' The second term subtracts the upper tail beyond -criticalValue at the upperBound
                ' shift. This makes power a difference of two tail probabilities, and that
                ' difference can fall below the lower clamp.
                shift = Sqrt(firstCount * secondCount) * (upperBound - mean) / sigma
                power = power - (ConstantTable2.ConstantKeyValue(0) - ApproximationMath.NoncentralTCdf(-criticalValue, degrees, shift))
            Case Enums._AltHypoDirection2.UpAndDown

        End Select

        ' The clamp keeps the returned power between ConstantKeyValue(5) and ConstantKeyValue(0).
        If power < ConstantTable2.ConstantKeyValue(5) Then
            power = ConstantTable2.ConstantKeyValue(5)
        End If
        If power > ConstantTable2.ConstantKeyValue(0) Then
            power = ConstantTable2.ConstantKeyValue(0)
        End If
        Return power

    End Function

    ''' <summary>
    ''' Chooses the direction from props.AltHypo2. For PowerBeta, a SolveFor of 1 fixes the
    ''' direction at once. Any other SolveFor scans the values against the limits. Binamial maps to
    ''' Equivalence and Poisson to UpAndDown, and any other AltHypo2 leaves direction unchanged.
    ''' </summary>
    Private Sub SetSearchDirection(ByVal counts() As Integer, ByVal values() As Double, ByVal limits() As Double, ByVal props As PowerTypes.PassProp1Type, ByRef direction As Enums._AltHypoDirection2)

        Select Case props.AltHypo2
            Case Enums._AltHypo2.PowerBeta
                ' With SolveFor 1, Search 2 gives Up and every other Search value gives TwoSided,
                ' and the scan below is skipped.
                If props.SolveFor = 1 Then
                    If props.Search = 2 Then
                        direction = Enums._AltHypoDirection2.Up
                        Exit Sub
                    End If
                    direction = Enums._AltHypoDirection2.TwoSided
                    Exit Sub
                End If

                ' Indices run from 1, so values needs at least counts(1)+1 entries and limits at
                ' least counts(6)+1 entries.
                Dim items(counts(1)) As Object
                For caseIndex As Integer = 1 To counts(6)
                    For n As Integer = 1 To counts(1)
                        items(n) = values(n)
                        ' The previous direction is fed back into each call, so the result builds
                        ' up over all pairs. The first Down ends both loops. If counts(1) or
                        ' counts(6) is below 1, the loops do not run and direction keeps its
                        ' incoming value.
                        direction = ArrayHelpers.ResolveAlternativeDirection(CDbl(items(n)), limits(caseIndex), direction)
                        If direction = Enums._AltHypoDirection2.Down Then
                            Exit Sub
                        End If
                    Next
                Next
                Exit Sub
            Case Enums._AltHypo2.Binamial
                direction = Enums._AltHypoDirection2.Equivalence
                Exit Sub
            Case Enums._AltHypo2.Poisson
                direction = Enums._AltHypoDirection2.UpAndDown
        End Select

    End Sub

    ''' <summary>
    ''' Builds the long hypothesis text by joining StringTable pieces around a parameter name chosen
    ''' by parameterType, then appends a clause that contains the test count.
    ''' </summary>
    Private Sub BuildHypothesisText(ByRef direction As Enums._AltHypoDirection2, ByRef parameterType As Integer, ByRef text As String, ByRef tests As Integer)

        Dim parameterName As String = ""
        Dim secondName As String = ""

        ' A parameterType of 0 selects one name, and any other value selects the other.
        If parameterType = 0 Then
            parameterName = StringTable.GetString(2247079)
        Else
            parameterName = StringTable.GetString(2247060)
        End If

        Select Case direction
            Case Enums._AltHypoDirection2.TwoSided
                text = StringTable.GetString(2247054) & parameterName & StringTable.GetString(2247121) & parameterName
            Case Enums._AltHypoDirection2.Up
                text = StringTable.GetString(2252546) & parameterName & StringTable.GetString(2248766) & parameterName
            Case Enums._AltHypoDirection2.Down
                text = StringTable.GetString(2252546) & parameterName & StringTable.GetString(2248766) & parameterName & StringTable.GetString(2248732) & parameterName & StringTable.GetString(2270113) & parameterName
            Case Enums._AltHypoDirection2.UpAndDown
                ' UpAndDown replaces the parameter name with its own pair of names, so
                ' parameterType has no effect in this case.
                parameterName = StringTable.GetString(2270084)
                secondName = StringTable.GetString(2276414)
                text = StringTable.GetString(2252546) & parameterName & StringTable.GetString(2276438) & secondName & StringTable.GetString(2276524) & parameterName & StringTable.GetString(2276493) & secondName
            Case Enums._AltHypoDirection2.Equivalence
                text = StringTable.GetString(2276721) & parameterName & StringTable.GetString(2276804) & parameterName
        End Select

        ' Directions not listed, such as NotSet, leave text as passed in, so the count clause is
        ' appended to the caller's text. Counts above 2 take one lead-in, and 0 to 2 take the
        ' other. Both branches share the same closing piece.
        If tests > 2 Then
            text = text & StringTable.GetString(2276900) & CStr(tests) & StringTable.GetString(2276986)
        Else
            text = text & StringTable.GetString(2276974) & CStr(tests) & StringTable.GetString(2276986)
        End If

    End Sub

    ''' <summary>
    ''' Short form of the hypothesis text, with the same structure and its own string ids. For
    ''' UpAndDown it uses a single fixed string with no parameter name.
    ''' </summary>
    Private Sub BuildShortHypothesisText(ByRef direction As Enums._AltHypoDirection2, ByRef parameterType As Integer, ByRef text As String, ByRef tests As Integer)

        Dim parameterName As String = ""

        If parameterType = 0 Then
            parameterName = StringTable.GetString(2276994)
        Else
            parameterName = StringTable.GetString(2277151)
        End If

        Select Case direction
            Case Enums._AltHypoDirection2.TwoSided
                text = StringTable.GetString(2277141) & parameterName & StringTable.GetString(2277234) & parameterName
            Case Enums._AltHypoDirection2.Up
                text = StringTable.GetString(2277320) & parameterName & StringTable.GetString(2275376) & parameterName
            Case Enums._AltHypoDirection2.Down
                text = StringTable.GetString(2277320) & parameterName & StringTable.GetString(2275376) & parameterName & StringTable.GetString(2275427) & parameterName & StringTable.GetString(2275464) & parameterName
            Case Enums._AltHypoDirection2.UpAndDown
                text = StringTable.GetString(2275608)
            Case Enums._AltHypoDirection2.Equivalence
                text = StringTable.GetString(2275879) & parameterName & StringTable.GetString(2275841) & parameterName
        End Select

        ' The same threshold as the long form: counts above 2 take one lead-in, and any other
        ' count takes the other.
        If tests > 2 Then
            text = text & StringTable.GetString(2275943) & CStr(tests) & StringTable.GetString(2275917)
        Else
            text = text & StringTable.GetString(2276028) & CStr(tests) & StringTable.GetString(2275917)
        End If

    End Sub

End Module

Module AltHypoAnalysis

    ''' <summary>
    ''' Reads the same rows 2 to 5 as the t-based loader, with row 2 going to baseValue. Row 1 is
    ''' split into a parameter pair, and rows 6 and 7 are passed through
    ''' PowerCalculator10.DeriveBoundedValue depending on the test code. status and errorCode always
    ''' start at 0.
    ''' </summary>
    Private Sub LoadAnalysisColumnValues(ByRef testCode As Integer, ByRef status As Integer, ByRef errorCode As Integer, ByRef column As Integer, ByRef lowerLimit As Double, ByRef upperLimit As Double, ByRef firstValue As Double, ByRef secondValue As Double, ByRef thirdValue As Double, ByRef fourthValue As Double, ByRef fifthValue As Double, ByRef sixthValue As Double, ByRef columnValue As Double, ByRef scaledValue As Double, ByRef sourceValue As Double, ByRef clampedValue As Double, ByRef baseValue As Double, ByRef table(,) As Double, ByRef complement As Double, ByRef props As PowerTypes.PassProp1Type, ByRef scaleFlag As Integer, ByRef scaleDivisor As Double)

        status = 0
        errorCode = 0

        baseValue = table(2, column)
        clampedValue = table(3, column)
        If clampedValue < ConstantTable2.ConstantKeyValue(0) Then
            clampedValue = ConstantTable2.ConstantKeyValue(0)
        End If

        scaledValue = table(4, column)
        If scaleFlag <> 0 Then
            scaledValue = scaledValue / scaleDivisor
        End If

        sourceValue = table(5, column)
        complement = ConstantTable2.ConstantKeyValue(0) - sourceValue

        ' The test code is taken relative to ConstantHashValue(3178). Offsets outside 0 to 3 leave
        ' first to sixth values and columnValue as the caller passed them.
        Select Case testCode - ConstantTable2.ConstantHashValue(3178)
            Case 0
                ' Row 1 and ConstantKeyValue(11) are resolved into firstValue, secondValue and
                ' fifthValue, which receives the difference. baseValue goes in as extraValue,
                ' which ResolveParameterPair neither reads nor writes. fourthValue then copies the
                ' resolved secondValue.
                ResolveParameterPair(props.WhichParms, table(1, column), ConstantTable2.ConstantKeyValue(11), firstValue, secondValue, fifthValue, baseValue)
                columnValue = ConstantTable2.ConstantKeyValue(5)
                fourthValue = secondValue
            Case 1, 2
                ' Row 6 is passed to DeriveBoundedValue with fourthValue, while columnValue keeps
                ' the raw row 6 value.
                PowerCalculator10.DeriveBoundedValue(0, 1, table(6, column), ConstantTable2.ConstantKeyValue(11), fourthValue, 0)
                ResolveParameterPair(props.WhichParms, table(1, column), ConstantTable2.ConstantKeyValue(11), firstValue, secondValue, fifthValue, baseValue)
                columnValue = table(6, column)
            Case 3
                PowerCalculator10.DeriveBoundedValue(0, 1, table(6, column), ConstantTable2.ConstantKeyValue(11), fourthValue, 0)
                ' Offset 3 also passes row 7 with thirdValue, and sixthValue keeps the raw row 7
                ' value.
                PowerCalculator10.DeriveBoundedValue(0, 1, table(7, column), ConstantTable2.ConstantKeyValue(11), thirdValue, 0)
                ResolveParameterPair(props.WhichParms, table(1, column), ConstantTable2.ConstantKeyValue(11), firstValue, secondValue, fifthValue, baseValue)
                sixthValue = table(7, column)
                columnValue = table(6, column)
        End Select

        lowerLimit = ConstantTable2.ConstantKeyValue(9)
        upperLimit = ConstantTable2.ConstantKeyValue(9)

    End Sub

    ''' <summary>
    ''' Mode 1 treats firstInput as the first value and derives the difference. Mode 2 treats
    ''' firstInput as the difference and derives the first value. Any other mode leaves all outputs
    ''' untouched.
    ''' </summary>
    Private Sub ResolveParameterPair(ByRef mode As Integer, ByRef firstInput As Double, ByRef secondInput As Double, ByRef firstValue As Double, ByRef secondValue As Double, ByRef difference As Double, ByRef extraValue As Double)

        Select Case mode
            Case 1
                firstValue = firstInput
                secondValue = secondInput
                ' For example, mode 1 with inputs 5 and 3 gives a difference of 2. If either input
                ' equals ConstantKeyValue(9), the difference is set to that same value, so the
                ' marker carries through to the output.
                If firstInput <> ConstantTable2.ConstantKeyValue(9) And secondInput <> ConstantTable2.ConstantKeyValue(9) Then
                    difference = firstValue - secondValue
                Else
                    difference = ConstantTable2.ConstantKeyValue(9)
                End If
            Case 2
                difference = firstInput
                secondValue = secondInput
                If firstInput <> ConstantTable2.ConstantKeyValue(9) And secondInput <> ConstantTable2.ConstantKeyValue(9) Then
                    ' For example, mode 2 with inputs 2 and 3 gives firstValue 5 and keeps a
                    ' difference of 2. With a ConstantKeyValue(9) input, both firstValue and
                    ' difference take that value, while secondValue still holds the input.
                    firstValue = firstInput + secondValue
                Else
                    firstValue = ConstantTable2.ConstantKeyValue(9)
                    difference = ConstantTable2.ConstantKeyValue(9)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Normal-approximation counterpart of ComputeApproximatePower, with the same direction cases
    ''' and the same clamp. It uses no degrees of freedom and no noncentral distribution, only the
    ''' standard normal CDF of the shift minus the critical value.
    ''' </summary>
    Private Function ComputeNormalPower(ByRef direction As Enums._AltHypoDirection2, ByRef firstCount As Double, ByRef secondCount As Double, ByRef upperBound As Double, ByRef lowerBound As Double, ByRef mean As Double, ByRef sigma As Double, ByRef alpha As Double, ByRef divisor As Integer) As Double

        Dim power, shift, standardized As Double
        Dim adjustedAlpha As Double = alpha / divisor
        ' Abs makes the sign of the StandardNormalQuantile result irrelevant. Alpha 0.05 with divisor 2
        ' solves at 0.025.
        Dim criticalValue As Double = Abs(ApproximationMath.StandardNormalQuantile(adjustedAlpha))

        Select Case direction
            Case Enums._AltHypoDirection2.NotSet, Enums._AltHypoDirection2.TwoSided
                shift = Sqrt(firstCount * secondCount) * Abs(mean) / sigma
                ' With a shift of 3 and alpha 0.05 over divisor 2, the critical value is about
                ' 1.96. That gives a standardized value of about 1.04 and a power of about 0.85.
                standardized = shift - criticalValue
                power = ApproximationMath.StandardNormalCdf(standardized)
            Case Enums._AltHypoDirection2.Up
                shift = Sqrt(firstCount * secondCount) * (mean - lowerBound) / sigma
                standardized = shift - criticalValue
                power = ApproximationMath.StandardNormalCdf(standardized)
            Case Enums._AltHypoDirection2.Down
                shift = Sqrt(firstCount * secondCount) * (lowerBound - mean) / sigma
                standardized = shift - criticalValue
                power = ApproximationMath.StandardNormalCdf(standardized)
            Case Enums._AltHypoDirection2.Equivalence
                ' Equivalence uses the undivided alpha and computes the CDF at (lower shift minus
                ' z) minus the CDF at (upper shift plus z).
                adjustedAlpha = alpha
                criticalValue = Abs(ApproximationMath.StandardNormalQuantile(adjustedAlpha))
                shift = Sqrt(firstCount * secondCount) * (lowerBound - mean) / sigma
                standardized = shift - criticalValue
                power = ApproximationMath.StandardNormalCdf(standardized)
                shift = Sqrt(firstCount * secondCount) * (upperBound - mean) / sigma
                standardized = shift + criticalValue
                power = power - ApproximationMath.StandardNormalCdf(standardized)
        End Select

        ' The same clamp as the t-based version keeps power between ConstantKeyValue(5) and
        ' ConstantKeyValue(0).
        If power < ConstantTable2.ConstantKeyValue(5) Then
            power = ConstantTable2.ConstantKeyValue(5)
        End If
        If power > ConstantTable2.ConstantKeyValue(0) Then
            power = ConstantTable2.ConstantKeyValue(0)
        End If
        Return power

    End Function

    ''' <summary>
    ''' Applies the same rules as SetSearchDirection in AltHypoCalculations: an early return for
    ''' PowerBeta with SolveFor 1, a cumulative scan that stops at the first Down, and fixed
    ''' directions for Binamial and Poisson.
    ''' </summary>
    Private Sub SetSearchDirection(ByVal counts() As Integer, ByVal values() As Double, ByVal limits() As Double, ByVal props As PowerTypes.PassProp1Type, ByRef direction As Enums._AltHypoDirection2)

        Select Case props.AltHypo2
            Case Enums._AltHypo2.PowerBeta
                If props.SolveFor = 1 Then
                    If props.Search = 2 Then
                        direction = Enums._AltHypoDirection2.Up
                        Exit Sub
                    End If
                    direction = Enums._AltHypoDirection2.TwoSided
                    Exit Sub
                End If

                Dim items(counts(1)) As Object
                For caseIndex As Integer = 1 To counts(6)
                    For n As Integer = 1 To counts(1)
                        items(n) = values(n)
                        direction = ArrayHelpers.ResolveAlternativeDirection(CDbl(items(n)), limits(caseIndex), direction)
                        If direction = Enums._AltHypoDirection2.Down Then
                            Exit Sub
                        End If
                    Next
                Next
                Exit Sub
            Case Enums._AltHypo2.Binamial
                direction = Enums._AltHypoDirection2.Equivalence
                Exit Sub
            Case Enums._AltHypo2.Poisson
                direction = Enums._AltHypoDirection2.UpAndDown
        End Select

    End Sub

    ''' <summary>
    ''' Long hypothesis text for this module, built in the same order as the t-based builder but
    ''' from its own string ids. UpAndDown again swaps in its own pair of names.
    ''' </summary>
    Private Sub BuildHypothesisText(ByRef direction As Enums._AltHypoDirection2, ByRef parameterType As Integer, ByRef text As String, ByRef tests As Integer)

        Dim parameterName As String = ""
        Dim secondName As String = ""

        If parameterType = 0 Then
            parameterName = StringTable.GetString(1790641)
        Else
            parameterName = StringTable.GetString(1790612)
        End If

        Select Case direction
            Case Enums._AltHypoDirection2.TwoSided
                text = StringTable.GetString(1790666) & parameterName & StringTable.GetString(1813559) & parameterName
            Case Enums._AltHypoDirection2.Up
                text = StringTable.GetString(1813620) & parameterName & StringTable.GetString(1812405) & parameterName
            Case Enums._AltHypoDirection2.Down
                text = StringTable.GetString(1813620) & parameterName & StringTable.GetString(1812405) & parameterName & StringTable.GetString(1812371) & parameterName & StringTable.GetString(1812449) & parameterName
            Case Enums._AltHypoDirection2.UpAndDown
                parameterName = StringTable.GetString(1810475)
                secondName = StringTable.GetString(1810640)
                text = StringTable.GetString(1813620) & parameterName & StringTable.GetString(1810780) & secondName & StringTable.GetString(1810753) & parameterName & StringTable.GetString(1810879) & secondName
            Case Enums._AltHypoDirection2.Equivalence
                text = StringTable.GetString(1810834) & parameterName & StringTable.GetString(1810964) & parameterName
        End Select

        If tests > 2 Then
            text = text & StringTable.GetString(1806242) & CStr(tests) & StringTable.GetString(1802935)
        Else
            text = text & StringTable.GetString(1802918) & CStr(tests) & StringTable.GetString(1802935)
        End If

    End Sub

    ''' <summary>
    ''' Short hypothesis text for this module, with UpAndDown as one fixed string and the test count
    ''' appended by the same above-2 rule.
    ''' </summary>
    Private Sub BuildShortHypothesisText(ByRef direction As Enums._AltHypoDirection2, ByRef parameterType As Integer, ByRef text As String, ByRef tests As Integer)

        Dim parameterName As String = ""

        If parameterType = 0 Then
            parameterName = StringTable.GetString(1803058)
        Else
            parameterName = StringTable.GetString(1803190)
        End If

        Select Case direction
            Case Enums._AltHypoDirection2.TwoSided
                text = StringTable.GetString(1803227) & parameterName & StringTable.GetString(1809529) & parameterName
            Case Enums._AltHypoDirection2.Up
                text = StringTable.GetString(1809616) & parameterName & StringTable.GetString(1809393) & parameterName
            Case Enums._AltHypoDirection2.Down
                text = StringTable.GetString(1809616) & parameterName & StringTable.GetString(1809393) & parameterName & StringTable.GetString(1809362) & parameterName & StringTable.GetString(1807393) & parameterName
            Case Enums._AltHypoDirection2.UpAndDown
                text = StringTable.GetString(1807586)
            Case Enums._AltHypoDirection2.Equivalence
                text = StringTable.GetString(1807629) & parameterName & StringTable.GetString(1807729) & parameterName
        End Select

        If tests > 2 Then
            text = text & StringTable.GetString(1807710) & CStr(tests) & StringTable.GetString(1807683)
        Else
            text = text & StringTable.GetString(1807794) & CStr(tests) & StringTable.GetString(1807683)
        End If

    End Sub

End Module
