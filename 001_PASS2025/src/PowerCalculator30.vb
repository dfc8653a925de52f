''' <summary>
''' Computes the power of a one-way contrast test, and separately reformats delimited labels.
''' ComputeContrastPower reads group sizes, standard deviations, means, expected means and contrast
''' coefficients from a OneWayDetailType passed ByRef. It builds the contrast's standard error and
''' an approximate degrees of freedom, then writes Delta and ActualPower back into the same
''' structure. It does this with the Student t quantile and noncentral t CDF from ApproximationMath.
''' FormatPairLabel stands apart: it splits a label on two delimiters and either rebuilds it from
''' pieces or returns one piece, falling back to the unchanged input on any mismatch.
''' </summary>
Module PowerCalculator30
    Private Enum Direction
        Positive
        Negative
    End Enum

    ''' <summary>
    ''' Returns text unchanged unless the first delimiter is found and both parses yield exactly
    ''' ConstantHashValue(2) pieces. Mode 0 joins pieces from both parses around a separator string,
    ''' and any other mode keeps a single piece from the first parse.
    ''' </summary>
    Private Function FormatPairLabel(mode As Integer, text As String) As String
        Dim parts() As String, subParts() As String
        Dim result As String

        result = text
        If InStr(text, StringTable.GetString(864104), CType(ConstantTable2.ConstantHashValue(0), CompareMethod)) <= ConstantTable2.ConstantHashValue(0) Then
            Return result
        End If
        ReDim parts(ConstantTable2.ConstantHashValue(1) - 1)
        If DelimitedTextParser.parse(text, StringTable.GetString(864104), parts) <> ConstantTable2.ConstantHashValue(2) Then
            Return result
        End If
        ReDim subParts(ConstantTable2.ConstantHashValue(1) - 1)
        ' This parse, like the one above, splits the whole input text rather than a piece of it,
        ' each with its own delimiter.
        If DelimitedTextParser.parse(text, StringTable.GetString(864106), subParts) <> ConstantTable2.ConstantHashValue(2) Then
            Return result
        End If

        If mode = 0 Then
            result = parts(ConstantTable2.ConstantHashValue(1)) & StringTable.GetString(864088) & parts(ConstantTable2.ConstantHashValue(2)) & subParts(ConstantTable2.ConstantHashValue(1))
        Else
            result = parts(ConstantTable2.ConstantHashValue(1))
        End If
        Return result
    End Function

    Private Enum CurveKind
        Exponential
        Moment
        Logistic
        Cauchy
    End Enum

    Private Enum ScaleKind
        Exact
        Linear
        Cubic
    End Enum

    Private Enum ShapeKind
        Exact
        Linear
        Kernel
        Constant
    End Enum

    ''' <summary>
    ''' Fills Sigma, Phi0, Phi1, SD, Delta, ActualPower, F0 and F1 of detail from the per-group
    ''' inputs, so callers must have set G, Ni, Si, Mu, Ei, Con.Coef, Alpha and AltHypo first.
    ''' Groups are indexed from ConstantHashValue(1) up to G.
    ''' </summary>
    Private Sub ComputeContrastPower(ByRef detail As SampleSizeCalc.OneWayDetailType)
        Dim counts(detail.G + ConstantTable2.ConstantHashValue(1) - 1) As Double
        Dim deviations(), variances(), means(), expected(), weights(), coefs() As Double
        Dim totalN, term, sumTerms, sumSquares, degrees As Double
        Dim probability, quantile, lowerQuantile, upperQuantile, lowerPower, upperPower As Double
        Dim y As Integer

        ReDim deviations(detail.G + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim variances(detail.G + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim means(detail.G + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim expected(detail.G + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim weights(detail.G + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim coefs(detail.G + ConstantTable2.ConstantHashValue(1) - 1)
        ' The Ni element at index ConstantHashValue(0) serves as the total sample size, so each
        ' weight below is one group's share of it.
        totalN = detail.Ni(ConstantTable2.ConstantHashValue(0))
        If totalN <= ConstantTable2.ConstantKeyValue(5) Then
            detail.ActualPower = ConstantTable2.ConstantKeyValue(5)
            Exit Sub
        End If
        ' When the scan over the G group sizes returns 0, power is set directly and nothing
        ' further is evaluated.
        If ThresholdScan.FindBelowThreshold(detail.G, detail.Ni) = 0 Then
            detail.ActualPower = ConstantTable2.ConstantKeyValue(5)
            Exit Sub
        End If
        detail.Phi0 = ConstantTable2.ConstantKeyValue(5)
        detail.Phi1 = ConstantTable2.ConstantKeyValue(5)
        detail.Sigma = ConstantTable2.ConstantKeyValue(5)
        sumTerms = ConstantTable2.ConstantKeyValue(5)
        sumSquares = ConstantTable2.ConstantKeyValue(5)
        ' Each group adds its weighted variance to Sigma and its coefficient-weighted expected and
        ' actual means to Phi0 and Phi1. It also adds (c*s)^2/n to sumTerms, whose square root
        ' becomes the contrast's standard error.
        For y = ConstantTable2.ConstantHashValue(1) To detail.G Step ConstantTable2.ConstantHashValue(1)
            counts(y) = detail.Ni(y)
            weights(y) = counts(y) / totalN
            coefs(y) = detail.Con.Coef(y)
            deviations(y) = detail.Si(y)
            variances(y) = detail.Si(y) * detail.Si(y)
            detail.Sigma += variances(y) * weights(y)
            means(y) = detail.Mu(y)
            expected(y) = detail.Ei(y)
            detail.Phi0 += expected(y) * coefs(y)
            detail.Phi1 += means(y) * coefs(y)
            term = (coefs(y) * deviations(y)) * (coefs(y) * deviations(y)) / counts(y)
            sumTerms += term
            ' Groups no larger than ConstantKeyValue(0) add nothing to sumSquares, which keeps
            ' this divisor positive.
            If counts(y) > ConstantTable2.ConstantKeyValue(0) Then
                sumSquares += term * term / (counts(y) - ConstantTable2.ConstantKeyValue(0))
            End If
        Next
        detail.SD = Math.Sqrt(sumTerms)
        ' These defaults remain when the degrees of freedom cannot be formed, or when AltHypo
        ' matches no case below.
        detail.ActualPower = ConstantTable2.ConstantKeyValue(9)
        detail.Delta = ConstantTable2.ConstantKeyValue(9)
        If sumSquares > ConstantTable2.ConstantKeyValue(5) Then
            ' This is a Welch–Satterthwaite style degrees of freedom; for example, sumTerms 4 and
            ' sumSquares 2 give 8.
            degrees = sumTerms * sumTerms / sumSquares
            If degrees > ConstantTable2.ConstantKeyValue(5) Then
                '       Here we have already a finite Chi-square
                '       Beginning of the evaluation of the Delta
                detail.Delta = (detail.Phi1 - detail.Phi0) / detail.SD

                ' Case 0 takes the noncentral t probability below the Alpha quantile, and case 1
                ' mirrors it on the upper tail. Case 2 splits Alpha by ConstantKeyValue(8) across
                ' both tails and adds the two tail powers.
                Select Case detail.AltHypo - ConstantTable2.ConstantHashValue(1)
                    Case 0
                        quantile = ApproximationMath.StudentTQuantile(detail.Alpha, degrees)
                        detail.ActualPower = ApproximationMath.NoncentralTCdf(quantile, degrees, detail.Delta)
                    Case 1
                        probability = ConstantTable2.ConstantKeyValue(0) - detail.Alpha
                        quantile = ApproximationMath.StudentTQuantile(probability, degrees)
                        detail.ActualPower = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.NoncentralTCdf(quantile, degrees, detail.Delta)
                    Case 2
                        probability = detail.Alpha / ConstantTable2.ConstantKeyValue(8)
                        lowerQuantile = ApproximationMath.StudentTQuantile(probability, degrees)
                        lowerPower = ApproximationMath.NoncentralTCdf(lowerQuantile, degrees, detail.Delta)
                        probability = ConstantTable2.ConstantKeyValue(0) - detail.Alpha / ConstantTable2.ConstantKeyValue(8)
                        upperQuantile = ApproximationMath.StudentTQuantile(probability, degrees)
                        upperPower = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.NoncentralTCdf(upperQuantile, degrees, detail.Delta)
                        detail.ActualPower = lowerPower + upperPower
                End Select
            End If
        End If
        ' F0 carries the standardized effect Delta, while F1 is overwritten on every path that
        ' reaches here.
        detail.F0 = detail.Delta
        detail.F1 = ConstantTable2.ConstantKeyValue(9)
    End Sub
End Module
