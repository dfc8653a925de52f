' Sizes the arrays of chart, option and element records and derives numbers from them:
' degree-of-freedom values for a profile from factor group counts, a ratio and a correction from
' the eigenvalues of a matrix, and a series of values built from start and end texts. Every record
' is passed ByRef, and each result is written back into it, so the module keeps no state of its
' own. Loop ranges, array bounds and fallback values all come from ConstantTable2. The allocation
' routines only size arrays with ReDim. The calculation routines index X, Profiles, F and the
' parsed value list without checking bounds.
Imports System.Math

Module ChartCalculations

    ''' <summary>
    ''' Fills levels with each factor's NumGroups from chart.X and multiplies the counted levels
    ''' above ConstantKeyValue(5) into product, which starts at ConstantKeyValue(0). For example,
    ''' counted factors with 3 and 4 groups give ConstantKeyValue(0) times 12. SampleDf becomes
    ''' chart.N minus product. ContrastDf becomes the product of (levels minus ConstantKeyValue(0))
    ''' over the entries whose flag in the profile's F equals ConstantHashValue(1).
    ''' </summary>
    Public Sub AccumulateSeriesStats(ByRef elementIndex As Integer, ByRef chart As PowerModels.ChartData)
        Dim index As Integer
        Dim count As Integer
        Dim levels() As Double
        Dim product As Double
        Dim limit As Integer
        Dim factor As Double

        ' When Status is zero, every entry up to limit is read and entries beyond count also scale
        ' SampleDf. Otherwise only the first count entries are used.
        If chart.Profiles(elementIndex).D.Status = 0 Then
            limit = ConstantTable2.ConstantHashValue(8)
            ReDim levels(limit + ConstantTable2.ConstantHashValue(1) - 1)
            product = ConstantTable2.ConstantKeyValue(0)
            count = ConstantTable2.ConstantHashValue(12)

            ' Every entry up to limit is stored in levels because the flag loop below reads all of
            ' them, but only entries within count feed product.
            For index = ConstantTable2.ConstantHashValue(1) To limit Step ConstantTable2.ConstantHashValue(1)
                levels(index) = chart.X(index).NumGroups
                If index <= count AndAlso levels(index) > ConstantTable2.ConstantKeyValue(5) Then product = product * levels(index)
            Next index

            With chart.Profiles(elementIndex)

                ' ContrastDf is reset before the multiplying loop, so calling again on the same
                ' profile does not compound the earlier result.
                .D.ContrastDf = ConstantTable2.ConstantKeyValue(0)
                ' SampleDf starts as N minus the product of the qualifying levels.
                .D.SampleDf = chart.N - product

                For index = ConstantTable2.ConstantHashValue(1) To limit Step ConstantTable2.ConstantHashValue(1)
                    ' Only flagged entries contribute. Unflagged factors leave both ContrastDf and
                    ' SampleDf unchanged, whatever their group count.
                    If .F(index) = ConstantTable2.ConstantHashValue(1) Then
                        factor = levels(index) - ConstantTable2.ConstantKeyValue(0)
                        .D.ContrastDf = .D.ContrastDf * factor
                        ' Entries past count scale the residual SampleDf as well as ContrastDf.
                        If index > count Then
                            .D.SampleDf = .D.SampleDf * factor
                        End If
                    End If
                Next index

            End With
        Else
            ' Same calculation limited to the first count factors. Here SampleDf is never scaled
            ' by the flagged factors, only ContrastDf.
            count = ConstantTable2.ConstantHashValue(12)
            ReDim levels(count + ConstantTable2.ConstantHashValue(1) - 1)
            product = ConstantTable2.ConstantKeyValue(0)

            For index = ConstantTable2.ConstantHashValue(1) To count Step ConstantTable2.ConstantHashValue(1)
                levels(index) = chart.X(index).NumGroups
                If levels(index) > ConstantTable2.ConstantKeyValue(5) Then product = product * levels(index)
            Next index

            With chart.Profiles(elementIndex)

                .D.ContrastDf = ConstantTable2.ConstantKeyValue(0)
                .D.SampleDf = chart.N - product

                For index = ConstantTable2.ConstantHashValue(1) To count Step ConstantTable2.ConstantHashValue(1)
                    If .F(index) = ConstantTable2.ConstantHashValue(1) Then
                        factor = levels(index) - ConstantTable2.ConstantKeyValue(0)
                        .D.ContrastDf = .D.ContrastDf * factor
                    End If
                Next index

            End With
        End If

    End Sub

    ''' <summary>
    ''' Gives all nine per-element result arrays the same bound taken from ConstantHashValue(7), so
    ''' they can be indexed in parallel. ReDim without Preserve discards anything stored in them
    ''' earlier.
    ''' </summary>
    Public Sub AllocateShapeArrays(ByRef element As PowerModels.ElementData)
        Dim count As Integer = ConstantTable2.ConstantHashValue(7)

        ReDim element.Power(count + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim element.EffectSize(count + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim element.Beta(count + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim element.InitialStatistic(count + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim element.TestStatistic(count + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim element.Noncentrality(count + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim element.DF2(count + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim element.DF1(count + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim element.CriticalValue(count + ConstantTable2.ConstantHashValue(1) - 1)

    End Sub

    ''' <summary>
    ''' Eigen-decomposes matrix through MatrixOps and sums the eigenvalues and their squares. ratio
    ''' is sum squared divided by size and by the sum of squares: eigenvalues 3 and 1 with size 2
    ''' give 16 / 2 / 10 = 0.8, and equal eigenvalues 2 and 2 give 16 / 2 / 8 = 1. correction is
    ''' then built from per-eigenvalue terms and eigenvalue pairs.
    ''' </summary>
    Public Sub EstimateFitParameters(ByRef size As Integer, ByRef matrix(,) As Double, ByRef ratio As Double, ByRef correction As Double)

        Dim outer, inner As Integer
        Dim sumValues, sumSquares, scale As Double
        Dim firstQuadratic, firstLinear, secondBase, secondLinear, secondQuadratic, secondOffset As Double
        Dim tolerance As Double
        Dim eigenVectors(,) As Double
        Dim eigenValues(size + ConstantTable2.ConstantHashValue(1) - 1) As Double
        Dim firstTerms(), secondTerms() As Object

        ReDim eigenVectors(size + ConstantTable2.ConstantHashValue(1) - 1, size + ConstantTable2.ConstantHashValue(1) - 1)

        sumValues = ConstantTable2.ConstantKeyValue(5)
        sumSquares = ConstantTable2.ConstantKeyValue(5)

        ReDim firstTerms(size + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim secondTerms(size + ConstantTable2.ConstantHashValue(1) - 1)

        ' The eigenvalues land in eigenValues from index ConstantHashValue(1) up to size. All
        ' later steps read only this array.
        Call MatrixOps.ComputeEigenDecomposition(size, ConstantTable2.ConstantHashValue(1), matrix, eigenValues, eigenVectors)

        For outer = ConstantTable2.ConstantHashValue(1) To size Step ConstantTable2.ConstantHashValue(1)
            sumValues = sumValues + eigenValues(outer)
            sumSquares = sumSquares + eigenValues(outer) * eigenValues(outer)
        Next outer

        ' When the sum of squares is not above ConstantKeyValue(5), ratio takes
        ' ConstantKeyValue(0) and the routine returns early. correction is then left holding
        ' whatever the caller passed in, because it is only reset further down.
        If sumSquares > ConstantTable2.ConstantKeyValue(5) Then
            ratio = sumValues * sumValues / size / sumSquares
        Else
            ratio = ConstantTable2.ConstantKeyValue(0)
            Exit Sub
        End If

        ' scale (sum over sum of squares) feeds both the linear and the quadratic coefficients
        ' below, so it must be computed after the early-exit check.
        scale = sumValues / sumSquares

        firstQuadratic = ConstantTable2.ConstantKeyValue(8) * scale * scale / size
        correction = ConstantTable2.ConstantKeyValue(5)
        firstLinear = ConstantTable2.ConstantKeyValue(8) * scale / size
        secondBase = ConstantTable2.ConstantKeyValue(8) / size / sumSquares
        secondLinear = ConstantTable2.ConstantKeyValue(59) * sumValues / sumSquares / sumSquares / size
        secondOffset = ConstantTable2.ConstantKeyValue(8) * scale * scale / size
        secondQuadratic = ConstantTable2.ConstantKeyValue(59) * sumValues * sumValues / sumSquares / sumSquares / sumSquares / size

        ' Each eigenvalue gets its own first and second term. The second term combines a constant,
        ' a linear and a quadratic part in that eigenvalue, minus secondOffset.
        For outer = ConstantTable2.ConstantHashValue(1) To size Step ConstantTable2.ConstantHashValue(1)
            firstTerms(outer) = firstLinear - firstQuadratic * eigenValues(outer)
            secondTerms(outer) = secondBase - secondLinear * eigenValues(outer) + secondQuadratic * eigenValues(outer) * eigenValues(outer) - secondOffset
        Next outer

        tolerance = ConstantTable2.ConstantKeyValue(32)

        ' Eigenvalues at or below tolerance are skipped entirely. In the inner loop, pairs whose
        ' relative difference is within tolerance are skipped too. This drops the case inner =
        ' outer and avoids dividing by a near-zero difference.
        For outer = ConstantTable2.ConstantHashValue(1) To size Step ConstantTable2.ConstantHashValue(1)
            If eigenValues(outer) > tolerance Then
                correction = correction + secondTerms(outer) * eigenValues(outer) * eigenValues(outer)

                For inner = ConstantTable2.ConstantHashValue(1) To size Step ConstantTable2.ConstantHashValue(1)
                    If eigenValues(inner) > tolerance AndAlso Abs(eigenValues(outer) - eigenValues(inner)) / eigenValues(inner) > tolerance Then
                        correction = correction + firstTerms(outer) * eigenValues(outer) * eigenValues(inner) / (eigenValues(outer) - eigenValues(inner))
                    End If
                Next inner
            End If
        Next outer

        ' A correction smaller in magnitude than tolerance is snapped to ConstantKeyValue(5).
        If Abs(correction) < tolerance Then correction = ConstantTable2.ConstantKeyValue(5)

    End Sub

    ''' <summary>
    ''' Rebuilds SeriesValues for SeriesLength entries from the trimmed, upper-cased start and end
    ''' texts. SeriesFillMode picks the method: 0 repeats one value, ConstantHashValue(1) reads a
    ''' list from the start text, and any other mode interpolates between the start and end values.
    ''' </summary>
    Public Sub ParseSeriesValues(ByRef chart As PowerModels.ChartData)
        Dim index, limit, count, valueIndex, parsedCount, mode As Integer
        Dim endText As String
        Dim values() As Double
        Dim intercept, slope As Double
        Dim startText As String

        startText = UCase(Trim(chart.SeriesStartText))

        ' ReDim wipes earlier values. In list mode, slots that no parsed value reaches keep the
        ' array's default.
        ReDim chart.SeriesValues(chart.SeriesLength + ConstantTable2.ConstantHashValue(1) - 1)

        endText = UCase(Trim(chart.SeriesEndText))
        mode = chart.SeriesFillMode

        If mode = 0 Then

            ' A start text that is not numeric falls back to ConstantKeyValue(5) rather than
            ' raising an error.
            If IsNumeric(startText) Then
                chart.SeriesValues(ConstantTable2.ConstantHashValue(1)) = NumericHelpers.AbsoluteNumber(startText)
            Else
                chart.SeriesValues(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantKeyValue(5)
            End If

            For index = ConstantTable2.ConstantHashValue(2) To chart.SeriesLength Step ConstantTable2.ConstantHashValue(1)
                chart.SeriesValues(index) = chart.SeriesValues(ConstantTable2.ConstantHashValue(1))
            Next index

            Exit Sub
        End If

        If mode = ConstantTable2.ConstantHashValue(1) Then

            count = ConstantTable2.ConstantHashValue(0)
            count = chart.SeriesLength
            valueIndex = ConstantTable2.ConstantHashValue(0)

            ' parse_getvaluelist fills values from the start text and returns how many entries it
            ' produced. When that count is zero, SeriesValues is left at its defaults.
            parsedCount = DelimitedTextParser.parse_getvaluelist(count, startText, values)

            If parsedCount > ConstantTable2.ConstantHashValue(0) Then
                For index = ConstantTable2.ConstantHashValue(1) To count Step ConstantTable2.ConstantHashValue(1)
                    If Len(values(index)) > ConstantTable2.ConstantHashValue(0) Then
                        If IsNumeric(values(index)) Then

                            valueIndex = valueIndex + ConstantTable2.ConstantHashValue(1)

                            ' valueIndex is clamped at parsedCount, so once the parsed entries run
                            ' out, the last one is reused for the remaining slots.
                            If valueIndex > parsedCount Then valueIndex = parsedCount

                            chart.SeriesValues(index) = Abs(values(valueIndex))

                        End If
                    End If
                Next index
            End If

            Exit Sub
        End If

        ' Any other mode reads the first and last entries from the start and end texts, each
        ' falling back to ConstantKeyValue(5) when not numeric.
        If IsNumeric(startText) Then
            chart.SeriesValues(ConstantTable2.ConstantHashValue(1)) = NumericHelpers.AbsoluteNumber(startText)
        Else
            chart.SeriesValues(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantKeyValue(5)
        End If

        If IsNumeric(endText) Then
            chart.SeriesValues(chart.SeriesLength) = NumericHelpers.AbsoluteNumber(endText)
        Else
            chart.SeriesValues(chart.SeriesLength) = ConstantTable2.ConstantKeyValue(5)
        End If

        ' The divisor is ConstantKeyValue(0) minus SeriesLength. The division is skipped when the
        ' divisor equals ConstantKeyValue(5), which leaves slope at that value.
        slope = ConstantTable2.ConstantKeyValue(0) - chart.SeriesLength
        If slope <> ConstantTable2.ConstantKeyValue(5) Then
            slope = (chart.SeriesValues(ConstantTable2.ConstantHashValue(1)) - chart.SeriesValues(chart.SeriesLength)) / slope
        End If
        ' intercept is the first value minus one slope step. The loop then evaluates intercept +
        ' slope * index for each interior slot.
        intercept = chart.SeriesValues(ConstantTable2.ConstantHashValue(1)) - slope

        limit = chart.SeriesLength - ConstantTable2.ConstantHashValue(1)
        index = ConstantTable2.ConstantHashValue(2)

        ' Only interior slots from ConstantHashValue(2) to SeriesLength minus ConstantHashValue(1)
        ' are filled, so the two endpoints keep their parsed values. Abs keeps the filled values
        ' non-negative, like the endpoints.
        Do While index <= limit
            chart.SeriesValues(index) = Abs(intercept + slope * index)
            index = index + ConstantTable2.ConstantHashValue(1)
        Loop

    End Sub

    ''' <summary>
    ''' C and P share the bound from ConstantHashValue(12), the four text arrays and Items share
    ''' ConstantHashValue(15), and X uses ConstantHashValue(6).
    ''' </summary>
    Public Sub AllocateChartArrays(ByRef chart As PowerModels.ChartData)

        ReDim chart.C(ConstantTable2.ConstantHashValue(12) - 1)
        ReDim chart.X(ConstantTable2.ConstantHashValue(6) - 1)
        ReDim chart.Texts3(ConstantTable2.ConstantHashValue(15) - 1)
        ReDim chart.Texts2(ConstantTable2.ConstantHashValue(15) - 1)
        ReDim chart.P(ConstantTable2.ConstantHashValue(12) - 1)
        ReDim chart.Texts1(ConstantTable2.ConstantHashValue(15) - 1)
        ReDim chart.Items(ConstantTable2.ConstantHashValue(15) - 1)
        ReDim chart.Texts4(ConstantTable2.ConstantHashValue(15) - 1)

    End Sub

    ''' <summary>
    ''' Uses the same bounds as AllocateChartArrays, so each options array lines up entry for entry
    ''' with the chart array of the same name.
    ''' </summary>
    Public Sub AllocateOptionArrays(ByRef options As PowerModels.ChartOptions)

        ReDim options.C(ConstantTable2.ConstantHashValue(12) - 1)
        ReDim options.Items(ConstantTable2.ConstantHashValue(15) - 1)
        ReDim options.Texts2(ConstantTable2.ConstantHashValue(15) - 1)
        ReDim options.Texts1(ConstantTable2.ConstantHashValue(15) - 1)
        ReDim options.Texts3(ConstantTable2.ConstantHashValue(15) - 1)
        ReDim options.Texts4(ConstantTable2.ConstantHashValue(15) - 1)
        ReDim options.X(ConstantTable2.ConstantHashValue(6) - 1)
        ReDim options.P(ConstantTable2.ConstantHashValue(12) - 1)

    End Sub
End Module
