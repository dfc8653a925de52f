''' <summary>
''' Reads one column of a two-dimensional input table into a RiskInputs record, derives group sizes
''' from it, and computes a single probability-like value F. LoadInputs fills the record's fields
''' from fixed row indices and sets N1, N2 and N using the sizing mode chosen by AnalysisNo.
''' ComputeResult depends on those fields, so it has to run after LoadInputs. It guards the inputs,
''' builds a standardized effect H, and converts H into a one- or two-sided normal tail according to
''' the BinaryInputSet Outcome. BuildTitles independently maps title strings through an index array.
''' </summary>
Module SectionCalculatorV2

    ''' <summary>
    ''' The record is passed ByRef and filled in place from column Row of InfoArray. AnalysisNo
    ''' becomes Allocation and selects the sizing branch. SP and MP are not read in this routine.
    ''' </summary>
    Private Sub LoadInputs(ByRef SP As Integer, ByRef MP As Integer, ByRef Row As Integer, ByRef M4pinfo As PassStructures.RiskInputs, ByRef InfoArray As Double(,), ByRef AnalysisNo As Integer)
        Dim allocation As Integer
        Dim groupOneSize, totalSize As Double
        M4pinfo.Allocation = AnalysisNo
        M4pinfo.M = InfoArray(ConstantTable2.ConstantHashValue(7), Row)
        M4pinfo.MeanOne = InfoArray(ConstantTable2.ConstantHashValue(1), Row)
        M4pinfo.R1 = InfoArray(ConstantTable2.ConstantHashValue(2), Row)
        M4pinfo.SDOne = InfoArray(ConstantTable2.ConstantHashValue(12), Row)
        M4pinfo.MeanTwo = InfoArray(ConstantTable2.ConstantHashValue(4), Row)
        M4pinfo.SDTwo = InfoArray(ConstantTable2.ConstantHashValue(25), Row)
        M4pinfo.Power = InfoArray(ConstantTable2.ConstantHashValue(3), Row)
        M4pinfo.Alpha = InfoArray(ConstantTable2.ConstantHashValue(15), Row)
        M4pinfo.F = InfoArray(ConstantTable2.ConstantHashValue(8), Row)
        M4pinfo.Maxdif = InfoArray(ConstantTable2.ConstantHashValue(8), Row)
        allocation = M4pinfo.Allocation
        ' Allocation codes not covered by any Case leave N1, N2 and N at their incoming values.
        Select Case allocation
            Case 1, 11, 12
                'both group sizes are given
                M4pinfo.N1 = NumericHelpers.RoundHalfAway(InfoArray(ConstantTable2.ConstantHashValue(6), Row))
                ' Rounding comes first and the lower-bound clamp to the ConstantKeyValue(0) entry
                ' comes second. The same order applies to N2, and N is their sum.
                If M4pinfo.N1 < ConstantTable2.ConstantKeyValue(0) Then M4pinfo.N1 = ConstantTable2.ConstantKeyValue(0)
                M4pinfo.N2 = NumericHelpers.RoundHalfAway(InfoArray(ConstantTable2.ConstantHashValue(24), Row))
                If M4pinfo.N2 < ConstantTable2.ConstantKeyValue(0) Then M4pinfo.N2 = ConstantTable2.ConstantKeyValue(0)
                M4pinfo.N = M4pinfo.N1 + M4pinfo.N2
            Case 0, 2, 10, 13
                'group one size and a ratio are given
                M4pinfo.N1 = NumericHelpers.RoundHalfAway(InfoArray(ConstantTable2.ConstantHashValue(6), Row))
                If M4pinfo.N1 < ConstantTable2.ConstantKeyValue(0) Then M4pinfo.N1 = ConstantTable2.ConstantKeyValue(0)
                M4pinfo.Ratio = InfoArray(ConstantTable2.ConstantHashValue(24), Row)
                groupOneSize = M4pinfo.N1
                ' This special case assigns the ConstantKeyValue(5) entry to N1, N2 and
                ' ActualRatio. As a result, it never reaches the N2 / N1 division.
                If groupOneSize = ConstantTable2.ConstantKeyValue(5) Then
                    M4pinfo.N1 = ConstantTable2.ConstantKeyValue(5)
                    M4pinfo.N2 = ConstantTable2.ConstantKeyValue(5)
                    M4pinfo.ActualRatio = ConstantTable2.ConstantKeyValue(5)
                Else
                    ' ActualRatio can differ from the requested Ratio because N2 is rounded. For
                    ' example, N1 = 5 and Ratio = 0.3 give 1.5, which rounds to either 1 or 2, so
                    ' ActualRatio becomes 0.2 or 0.4.
                    M4pinfo.N2 = System.Math.Abs(NumericHelpers.RoundHalfAway(M4pinfo.N1 * M4pinfo.Ratio))
                    If M4pinfo.N2 < ConstantTable2.ConstantKeyValue(0) Then M4pinfo.N2 = ConstantTable2.ConstantKeyValue(0)
                    M4pinfo.ActualRatio = M4pinfo.N2 / M4pinfo.N1
                End If
                M4pinfo.N = M4pinfo.N1 + M4pinfo.N2
            Case 3, 14
                'total size and a percent in group one are given
                M4pinfo.N = NumericHelpers.RoundHalfAway(InfoArray(ConstantTable2.ConstantHashValue(6), Row))
                M4pinfo.GroupOnePercent = InfoArray(ConstantTable2.ConstantHashValue(24), Row)
                totalSize = M4pinfo.N
                ' These exact totals bypass the general split, and so also its division by N. In
                ' the second case, GroupOnePercent compared with the ConstantKeyValue(6) entry
                ' decides which group receives the whole total.
                If totalSize = ConstantTable2.ConstantKeyValue(5) Then
                    M4pinfo.N1 = ConstantTable2.ConstantKeyValue(5)
                    M4pinfo.N2 = ConstantTable2.ConstantKeyValue(5)
                    M4pinfo.ActualGroupOnePercent = ConstantTable2.ConstantKeyValue(5)
                ElseIf totalSize = ConstantTable2.ConstantKeyValue(0) Then
                    If M4pinfo.GroupOnePercent >= ConstantTable2.ConstantKeyValue(6) Then
                        M4pinfo.N1 = ConstantTable2.ConstantKeyValue(0)
                        M4pinfo.N2 = ConstantTable2.ConstantKeyValue(5)
                        M4pinfo.ActualGroupOnePercent = ConstantTable2.ConstantKeyValue(10)
                    Else
                        M4pinfo.N1 = ConstantTable2.ConstantKeyValue(5)
                        M4pinfo.N2 = ConstantTable2.ConstantKeyValue(0)
                        M4pinfo.ActualGroupOnePercent = ConstantTable2.ConstantKeyValue(5)
                    End If
                ElseIf totalSize = ConstantTable2.ConstantKeyValue(8) Then
                    M4pinfo.N1 = ConstantTable2.ConstantKeyValue(0)
                    M4pinfo.N2 = ConstantTable2.ConstantKeyValue(0)
                    M4pinfo.ActualGroupOnePercent = ConstantTable2.ConstantKeyValue(6)
                Else
                    ' N1 is the rounded absolute share of N, scaled by the ConstantKeyValue(10)
                    ' entry. N2 is the absolute remainder N − N1. The reported percent divides N1
                    ' by N and scales by the same constant, so it reflects the rounded split
                    ' rather than the requested one.
                    M4pinfo.N1 = System.Math.Abs(NumericHelpers.RoundHalfAway(NumericHelpers.RoundHalfAway(M4pinfo.N * M4pinfo.GroupOnePercent / ConstantTable2.ConstantKeyValue(10))))
                    If M4pinfo.N1 < ConstantTable2.ConstantKeyValue(0) Then M4pinfo.N1 = ConstantTable2.ConstantKeyValue(0)
                    M4pinfo.N2 = System.Math.Abs(M4pinfo.N - M4pinfo.N1)
                    M4pinfo.ActualGroupOnePercent = M4pinfo.N1 / M4pinfo.N * ConstantTable2.ConstantKeyValue(10)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Writes the result into M4.F. If any nested guard fails, F keeps the default set at the
    ''' start. Otherwise F comes from the normal tail probability of H, and H is (R1 − MeanOne) ×
    ''' SDOne over the square root of |G / Propd|.
    ''' </summary>
    Private Sub ComputeResult(ByRef M4 As PassStructures.RiskInputs, ByRef input8 As PassStructures.BinaryInputSet)
        Dim A, B, C, D, E, F, G, H As Double
        Dim E1, Propd As Double
        Dim Apriori As Integer
        Dim xl, xu, zUpper, ddf, upperTail, lowerTail, cdf As Double
        ' This default is the value F keeps when the inputs fail a guard or when Outcome falls
        ' outside cases 1 to 3.
        M4.F = ConstantTable2.ConstantKeyValue(9)
        Propd = M4.N1 + M4.N2 - ConstantTable2.ConstantKeyValue(8)

        If M4.MeanOne > ConstantTable2.ConstantKeyValue(5) Then
            If M4.R1 > ConstantTable2.ConstantKeyValue(5) AndAlso M4.Alpha <> ConstantTable2.ConstantKeyValue(9) AndAlso M4.N1 > ConstantTable2.ConstantKeyValue(5) AndAlso M4.N2 > ConstantTable2.ConstantKeyValue(5) AndAlso Propd >= ConstantTable2.ConstantKeyValue(0) AndAlso M4.M >= ConstantTable2.ConstantKeyValue(8) AndAlso M4.SDOne > ConstantTable2.ConstantKeyValue(5) Then
                If M4.MeanTwo > ConstantTable2.ConstantKeyValue(5) And (If(M4.SDOne >= M4.MeanTwo, 0, 1) = ConstantTable2.ConstantHashValue(0)) AndAlso M4.SDTwo > ConstantTable2.ConstantKeyValue(5) Then
                    If (If(M4.Power >= ConstantTable2.ConstantKeyValue(49), 0, 1) = ConstantTable2.ConstantHashValue(0)) And (If(M4.Power <= ConstantTable2.ConstantKeyValue(0), 0, 1) = ConstantTable2.ConstantHashValue(0)) Then
                        E1 = M4.SDOne - M4.MeanTwo
                        A = M4.R1 * M4.SDOne - M4.SDTwo
                        B = System.Math.Pow(A + M4.SDTwo / M4.M, ConstantTable2.ConstantKeyValue(8))
                        C = M4.MeanOne * M4.MeanOne * System.Math.Pow(E1 + M4.MeanTwo / M4.M, ConstantTable2.ConstantKeyValue(8))
                        D = M4.SDTwo * M4.SDTwo * (M4.M - ConstantTable2.ConstantKeyValue(0)) / (M4.M * M4.M)
                        E = M4.MeanOne * M4.MeanOne * M4.MeanTwo * M4.MeanTwo * (M4.M - ConstantTable2.ConstantKeyValue(0)) / (M4.M * M4.M)
                        F = ConstantTable2.ConstantKeyValue(8) * M4.MeanOne * A * E1 * M4.Power * M4.Power
                        G = ConstantTable2.ConstantKeyValue(8) * (B + C + D + E - F)
                        ' This check keeps H from dividing by a vanishing square root. G must be
                        ' far enough from zero for the calculation to continue.
                        If System.Math.Sqrt(System.Math.Abs(G)) > ConstantTable2.ConstantKeyValue(5) Then
                            H = (M4.R1 - M4.MeanOne) * M4.SDOne / System.Math.Sqrt(System.Math.Abs(G / Propd))
                            Apriori = input8.Outcome
                            ' For case 3, Alpha is divided by the ConstantKeyValue(8) entry for
                            ' each tail. The upper and lower tail probabilities, each shifted by
                            ' H, are then added to give F.
                            Select Case Apriori
                                Case 1
                                    'upper one-sided test
                                    xl = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - M4.Alpha)
                                    xu = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(xl - H)
                                    M4.F = xu
                                Case 2
                                    'lower one-sided test
                                    cdf = ApproximationMath.StandardNormalCdf(ApproximationMath.StandardNormalQuantile(M4.Alpha) - H)
                                    M4.F = cdf
                                Case 3
                                    'two-sided test
                                    zUpper = ApproximationMath.StandardNormalQuantile(M4.Alpha / ConstantTable2.ConstantKeyValue(8))
                                    ddf = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - M4.Alpha / ConstantTable2.ConstantKeyValue(8))
                                    upperTail = ApproximationMath.StandardNormalCdf(zUpper - H)
                                    lowerTail = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(ddf - H)
                                    M4.F = upperTail + lowerTail
                            End Select
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' ReDim sizes TitlesArray to ANo_ + 1 elements. The loop copies Title_ entries in the order
    ''' that row_ lists them. If row_ is shorter than ANo_ + 1, or holds an index outside Title_,
    ''' the loop raises an exception.
    ''' </summary>
    Private Sub BuildTitles(ANo_ As Integer, Title_ As String(), row_ As Integer(), ByRef TitlesArray As String())
        Dim r1 As Integer
        ReDim TitlesArray(ANo_)
        For r1 = ConstantTable2.ConstantHashValue(0) To ANo_
            TitlesArray(r1) = Title_(row_(r1))
        Next
    End Sub

    ''' <summary>
    ''' Lists fifteen named integer positions, numbered 0 for Start up to 14 for R.
    ''' </summary>
    Private Enum ValueSlotV2 As Integer
        Start = 0
        [Step] = 1
        R1 = 2
        Ratio = 3
        M = 4
        Alpha = 5
        Power = 6
        N1 = 7
        Offset = 8
        Span = 9
        Width = 10
        Height = 11
        Depth = 12
        Extent = 13
        R = 14
    End Enum

End Module
