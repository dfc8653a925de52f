''' <summary>
''' Computes power for a linear contrast of group means, where each group has its own standard
''' deviation, and carries the shared label helper. ComputeContrastPower sums coefficient-weighted
''' means and null means into Phi1 and Phi0. It combines per-group variance terms into SD and an
''' approximate degrees of freedom, and forms the standardized gap Delta. AltHypo then selects one
''' of three tests, each using StudentTQuantile for the cut-off and NoncentralTCdf for ActualPower.
''' F0 ends up holding Delta.
''' </summary>
Module SigmaPowerCalc

    Private Function FormatLabel(ByVal mode As Integer, ByVal text As String) As String
        Dim lines As String() = Nothing
        Dim parts As String() = Nothing
        Dim selector As Integer
        Dim result As String = text
        ' A missing delimiter, or a split count other than ConstantHashValue(2), returns the input
        ' text. Otherwise mode chooses between the joined label and the first piece alone.
        If InStr(text, StringTable.GetString(871353), CType(ConstantTable2.ConstantHashValue(0), CompareMethod)) <= ConstantTable2.ConstantHashValue(0) Then
            Return result
        End If
        lines = New String(ConstantTable2.ConstantHashValue(1) - 1) {}
        If DelimitedTextParser.parse(text, StringTable.GetString(871353), lines) <> ConstantTable2.ConstantHashValue(2) Then
            Return result
        End If
        parts = New String(ConstantTable2.ConstantHashValue(1) - 1) {}
        If DelimitedTextParser.parse(text, StringTable.GetString(871316), parts) <> ConstantTable2.ConstantHashValue(2) Then
            Return result
        End If
        selector = mode
        If selector = 0 Then
            result = lines(ConstantTable2.ConstantHashValue(1)) & StringTable.GetString(869420) & lines(ConstantTable2.ConstantHashValue(2)) & parts(ConstantTable2.ConstantHashValue(1))
            Return result
        End If
        result = lines(ConstantTable2.ConstantHashValue(1))
        Return result
    End Function

    ''' <summary>
    ''' Expects Ni, Si, Mu, Ei and Con.Coef to be filled for groups ConstantHashValue(1) through G,
    ''' with Ni at ConstantHashValue(0) holding the total used for the proportions.
    ''' </summary>
    Private Sub ComputeContrastPower(ByRef detail As SampleSizeCalc.OneWayDetailType)
        Dim sigmas As Double() = Nothing
        Dim variances As Double() = Nothing
        Dim means As Double() = Nothing
        Dim nullMeans As Double() = Nothing
        Dim proportions As Double() = Nothing
        Dim coefficients As Double() = Nothing
        Dim totalN As Double
        Dim term As Double
        Dim lowerCritical As Double
        Dim lowerPower As Double
        Dim upperCritical As Double
        Dim upperPower As Double
        Dim counts As Double() = New Double(detail.G + ConstantTable2.ConstantHashValue(1) - 1) {}
        Dim varianceSum As Double
        Dim dfDenominator As Double
        Dim lastGroup As Integer
        Dim group As Integer
        Dim degreesOfFreedom As Double
        Dim altHypothesis As Integer
        Dim oneSidedCritical As Double
        Dim upperSideCritical As Double
        Dim level As Double

        sigmas = New Double(detail.G + ConstantTable2.ConstantHashValue(1) - 1) {}
        variances = New Double(detail.G + ConstantTable2.ConstantHashValue(1) - 1) {}
        means = New Double(detail.G + ConstantTable2.ConstantHashValue(1) - 1) {}
        nullMeans = New Double(detail.G + ConstantTable2.ConstantHashValue(1) - 1) {}
        proportions = New Double(detail.G + ConstantTable2.ConstantHashValue(1) - 1) {}
        coefficients = New Double(detail.G + ConstantTable2.ConstantHashValue(1) - 1) {}
        Dim spare As Double() = New Double(detail.G + ConstantTable2.ConstantHashValue(1) - 1) {}
        totalN = detail.Ni(ConstantTable2.ConstantHashValue(0))
        ' The total is checked before anything divides by it. A total not above
        ' ConstantKeyValue(5) resets ActualPower and leaves every other field as it was.
        If totalN <= ConstantTable2.ConstantKeyValue(5) Then
            detail.ActualPower = ConstantTable2.ConstantKeyValue(5)
            Return
        End If

        If ThresholdScan.FindBelowThreshold(detail.G, detail.Ni) = 0 Then
            detail.ActualPower = ConstantTable2.ConstantKeyValue(5)
            Return
        End If
        ' Phi0, Phi1 and Sigma are accumulators and are cleared here, because the detail record
        ' may carry values from an earlier run.
        detail.Phi0 = ConstantTable2.ConstantKeyValue(5)
        detail.Phi1 = ConstantTable2.ConstantKeyValue(5)
        detail.Sigma = ConstantTable2.ConstantKeyValue(5)
        varianceSum = ConstantTable2.ConstantKeyValue(5)
        dfDenominator = ConstantTable2.ConstantKeyValue(5)
        lastGroup = detail.G
        For group = ConstantTable2.ConstantHashValue(1) To lastGroup
            counts(group) = detail.Ni(group)
            proportions(group) = counts(group) / totalN
            coefficients(group) = detail.Con.Coef(group)
            sigmas(group) = detail.Si(group)
            variances(group) = detail.Si(group) * detail.Si(group)
            ' Sigma ends as the proportion-weighted average of the group variances, not as a
            ' standard deviation.
            detail.Sigma += variances(group) * proportions(group)
            means(group) = detail.Mu(group)
            nullMeans(group) = detail.Ei(group)
            ' Phi0 applies the contrast to the null means Ei and Phi1 applies it to the means Mu,
            ' so Delta measures how far the contrast moves between the two.
            detail.Phi0 += nullMeans(group) * coefficients(group)
            detail.Phi1 += means(group) * coefficients(group)
            Dim weighted As Double = coefficients(group) * sigmas(group)
            ' Each group adds (coefficient × SD)² / n. For example, coefficient 1, SD 4 and n 16
            ' give 16 / 16 = 1.
            term = weighted * weighted / counts(group)
            varianceSum += term
            ' A group not above ConstantKeyValue(0) in size still adds to varianceSum but skips
            ' the degrees-of-freedom denominator. This keeps the divisor counts(group) −
            ' ConstantKeyValue(0) positive.
            If counts(group) > ConstantTable2.ConstantKeyValue(0) Then
                dfDenominator += term * term / (counts(group) - ConstantTable2.ConstantKeyValue(0))
            End If
        Next
        detail.SD = Math.Sqrt(varianceSum)
        ' ActualPower and Delta start at ConstantKeyValue(9). They keep that value when the
        ' degrees of freedom cannot be formed, and ActualPower also keeps it when AltHypo falls
        ' outside the three cases.
        detail.ActualPower = ConstantTable2.ConstantKeyValue(9)
        detail.Delta = ConstantTable2.ConstantKeyValue(9)
        If dfDenominator > ConstantTable2.ConstantKeyValue(5) Then
            ' degreesOfFreedom is varianceSum squared over dfDenominator, so it can be fractional.
            ' A result that is not positive skips the power step entirely.
            degreesOfFreedom = varianceSum * varianceSum / dfDenominator
            If degreesOfFreedom > ConstantTable2.ConstantKeyValue(5) Then
                ' Delta divides the contrast gap by SD. For example, Phi1 3, Phi0 1 and SD 2 give
                ' Delta 1.
                detail.Delta = (detail.Phi1 - detail.Phi0) / detail.SD
                altHypothesis = detail.AltHypo
                ' AltHypo is shifted by ConstantHashValue(1), so cases 0, 1 and 2 select the
                ' lower-tail, upper-tail and two-sided tests.
                Select Case altHypothesis - ConstantTable2.ConstantHashValue(1)
                    Case 0
                        oneSidedCritical = ApproximationMath.StudentTQuantile(detail.Alpha, degreesOfFreedom)
                        detail.ActualPower = ApproximationMath.NoncentralTCdf(oneSidedCritical, degreesOfFreedom, detail.Delta)
                    Case 1
                        level = ConstantTable2.ConstantKeyValue(0) - detail.Alpha
                        upperSideCritical = ApproximationMath.StudentTQuantile(level, degreesOfFreedom)
                        detail.ActualPower = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.NoncentralTCdf(upperSideCritical, degreesOfFreedom, detail.Delta)
                    Case 2
                        ' The two-sided case divides Alpha by ConstantKeyValue(8) for each tail.
                        ' It then adds the lower-tail CDF to the upper-tail complement.
                        level = detail.Alpha / ConstantTable2.ConstantKeyValue(8)
                        lowerCritical = ApproximationMath.StudentTQuantile(level, degreesOfFreedom)
                        lowerPower = ApproximationMath.NoncentralTCdf(lowerCritical, degreesOfFreedom, detail.Delta)
                        level = ConstantTable2.ConstantKeyValue(0) - detail.Alpha / ConstantTable2.ConstantKeyValue(8)
                        upperCritical = ApproximationMath.StudentTQuantile(level, degreesOfFreedom)
                        upperPower = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.NoncentralTCdf(upperCritical, degreesOfFreedom, detail.Delta)
                        detail.ActualPower = lowerPower + upperPower
                End Select
            End If
        End If
        ' Every path that gets past the early exits rewrites F0 with Delta and F1 with
        ' ConstantKeyValue(9), so F values left by other methods do not survive here.
        detail.F0 = detail.Delta
        detail.F1 = ConstantTable2.ConstantKeyValue(9)
    End Sub

#Region "NCSSTYPES"
    Private Enum RowMode As Integer
        Positive
        Negative
    End Enum
    Private Enum ItemKind As Integer
        Empty
        Median
        Last
        Count
    End Enum
    Private Enum TailKind As Integer
        Empty
        Left
        Center
    End Enum
    Private Enum ScaleKind As Integer
        Empty
        Linear
        Kernel
        Cubic
    End Enum
#End Region
End Module
