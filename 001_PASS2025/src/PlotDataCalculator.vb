' Turns the entries of a PassPlotType data matrix into the numbers a chart plots and labels.
' GetPlotValue handles one entry (parameter iType, point i). The power parameter is read from
' DataMatrix or TargetBetaPower and may be reflected by InvertValue. Every other parameter goes
' through ComputeDataInputValue, which can rewrite two-sample size entries into ratios, percents
' or totals, using ComputeSampleSize for totals. FindPeakIndices and AssignCategoryIndices choose
' indices from the counts in D and keep any index the caller already set. FillAxisTitles, reached
' through AxisTitles or AxisTitles1, fills the chart labels and reads the other parameters' values
' through GetPlotValue.
Option Strict Off
Option Explicit On
Imports PASS_2025.Enums

Module PlotDataCalculator
    ''' <summary>
    ''' Reflects D through InvertValue only when iType is the parameter iIndx and iDisplayType is 1.
    ''' For any other parameter D is returned unchanged. A display type other than 0 or 1 leaves the
    ''' Double result at its default of 0.
    ''' </summary>
    Function ApplyTargetAdjustment(ByVal iType As Integer, ByVal iIndx As Integer, ByVal iDisplayType As Integer, ByVal D As Double) As Double
        If iType = iIndx Then
            Select Case iDisplayType
                Case 0
                    ApplyTargetAdjustment = D
                Case 1
                    ApplyTargetAdjustment = InvertValue(D)
            End Select
        Else
            ApplyTargetAdjustment = D
        End If
    End Function
    ''' <summary>
    ''' For the power parameter, the value comes from TargetBetaPower, looked up through Indx, only
    ''' when UseTargetBetaPower is set and power is also the legend parameter. Otherwise it comes
    ''' from DataMatrix. PowerDisplay 1 reflects either value through InvertValue. All other
    ''' parameters are delegated to ComputeDataInputValue.
    ''' </summary>
    Function GetPlotValue(ByVal i As Integer, ByVal iType As Integer, ByRef pt As PassStructures.PassPlotType) As Double
        If iType = pt.PowerId Then
            Select Case pt.PowerDisplay
                Case 0
                    If pt.UseTargetBetaPower Then
                        If iType = pt.iLegendParm Then
                            GetPlotValue = pt.TargetBetaPower(pt.Indx(iType, i))
                        Else
                            GetPlotValue = pt.DataMatrix(iType, i)
                        End If
                    Else
                        GetPlotValue = pt.DataMatrix(iType, i)
                    End If
                Case 1
                    If pt.UseTargetBetaPower Then
                        If iType = pt.iLegendParm Then
                            GetPlotValue = InvertValue(pt.TargetBetaPower(pt.Indx(iType, i)))
                        Else
                            GetPlotValue = InvertValue(pt.DataMatrix(iType, i))
                        End If
                    Else
                        GetPlotValue = InvertValue(pt.DataMatrix(iType, i))
                    End If
            End Select
        Else
            GetPlotValue = ComputeDataInputValue(i, iType, pt)
        End If
    End Function
    ''' <summary>
    ''' Starts from the raw DataMatrix entry and replaces it only in the cases below, so any
    ''' parameter or input type not matched is returned as stored.
    ''' </summary>
    Function ComputeDataInputValue(ByVal i As Integer, ByVal iType As Integer, ByRef pt As PassStructures.PassPlotType) As Double
        Dim value As Double = pt.DataMatrix(iType, i)
        Dim ind As _PlotDataInputType = pt.PlotDataInputType

        Select Case ind
            Case _PlotDataInputType.TwoSample
                If iType = pt.iN2_R_Perc Then
                    ' If either the N1 entry or the ratio/percent entry equals
                    ' ConstantKeyValue(9), the result is set to that same value instead of being
                    ' computed. When this parameter is the legend parameter, the raw entry is
                    ' kept.
                    If Not (pt.DataMatrix(pt.iN1, i) = ConstantTable2.ConstantKeyValue(9)) And Not (pt.DataMatrix(pt.iN2_R_Perc, i) = ConstantTable2.ConstantKeyValue(9)) Then
                        If pt.iLegendParm <> pt.iN2_R_Perc Then
                            Dim N1, N2, NTotal, pct As Double
                            Select Case pt.SampleSizeType
                                Case _SampleSizeType.N1andR
                                    ' Recomputes the ratio from a whole-number N2. For example,
                                    ' N1=10 and R=1.47 give a rounded product of 15, so the
                                    ' plotted ratio is 1.5.
                                    value = Math.Abs(NumericHelpers.RoundHalfAway(pt.DataMatrix(pt.iN1, i) * pt.DataMatrix(pt.iN2_R_Perc, i))) / pt.DataMatrix(pt.iN1, i)
                                Case ConstantTable2.ConstantHashValue(2)
                                    ' When N1 is on the Y axis, N2 is read from its own column if
                                    ' there is one. Otherwise it is rebuilt as
                                    ' |round(N1*(K10-P)/P)|, where K10 is ConstantKeyValue(10) and
                                    ' P is the stored percent. Since N1/(N1+N2) is then about
                                    ' P/K10, the returned percent is close to P, shifted to what a
                                    ' whole N2 allows.
                                    If pt.iYAxisParm = pt.iN1 Then
                                        N1 = pt.DataMatrix(pt.iN1, i)
                                        If pt.iN2_alt_if_Using_Percent > 0 Then
                                            N2 = pt.DataMatrix(pt.iN2_alt_if_Using_Percent, i)
                                        Else
                                            N2 = Math.Abs(NumericHelpers.RoundHalfAway(pt.DataMatrix(pt.iN1, i) * (ConstantTable2.ConstantKeyValue(10) - pt.DataMatrix(pt.iN2_R_Perc, i)) / pt.DataMatrix(pt.iN2_R_Perc, i)))
                                        End If
                                        NTotal = N1 + N2
                                        pct = ConstantTable2.ConstantKeyValue(10) * N1 / NTotal
                                    Else
                                        ' With N1 not on the Y axis, the percent is rebuilt from
                                        ' the group count round(round(N1)*P/K10) divided by
                                        ' round(N1). The result lands on the nearest percent a
                                        ' whole count can give.
                                        pct = ConstantTable2.ConstantKeyValue(10) * Math.Abs(NumericHelpers.RoundHalfAway(NumericHelpers.RoundHalfAway(pt.DataMatrix(pt.iN1, i)) * pt.DataMatrix(pt.iN2_R_Perc, i) / ConstantTable2.ConstantKeyValue(10))) / Math.Abs(NumericHelpers.RoundHalfAway(pt.DataMatrix(pt.iN1, i)))
                                    End If
                                    value = pct
                            End Select
                        End If
                    Else
                        value = ConstantTable2.ConstantKeyValue(9)
                    End If
                ElseIf iType = pt.iN1 Then
                    ' With N1 on the Y axis under the same sample-size type, the N1 entry becomes
                    ' N1+N2, unless N1_is_TotalN_if_Using_Percent says it already holds the total.
                    ' N2 is found as in the percent case above.
                    If pt.SampleSizeType = ConstantTable2.ConstantHashValue(2) And pt.iYAxisParm = pt.iN1 Then
                        If Not (pt.N1_is_TotalN_if_Using_Percent) Then
                            Dim N1 As Double = pt.DataMatrix(pt.iN1, i)
                            Dim N2 As Double
                            If pt.iN2_alt_if_Using_Percent > 0 Then
                                N2 = pt.DataMatrix(pt.iN2_alt_if_Using_Percent, i)
                            Else
                                N2 = Math.Abs(NumericHelpers.RoundHalfAway(pt.DataMatrix(pt.iN1, i) * (ConstantTable2.ConstantKeyValue(10) - pt.DataMatrix(pt.iN2_R_Perc, i)) / pt.DataMatrix(pt.iN2_R_Perc, i)))
                            End If
                            value = N1 + N2
                        Else
                            value = pt.DataMatrix(pt.iN1, i)
                        End If
                    Else
                        ' In the other cases the N1 entry is replaced by the total only when
                        ' DisplayTotalN is set. Otherwise the stored N1 stays.
                        If pt.DisplayTotalN Then
                            value = ComputeSampleSize(i, pt)
                        End If
                    End If
                End If
            Case _PlotDataInputType.TwoSampleOld
                If iType = pt.iN2_R_Perc Then
                    If pt.UseR <> _UseRType.N2 Then
                        If Not (pt.DataMatrix(pt.iN1, i) = ConstantTable2.ConstantKeyValue(9)) And Not (pt.DataMatrix(pt.iN2_R_Perc, i) = ConstantTable2.ConstantKeyValue(9)) Then
                            ' Int rounds toward minus infinity, so negating before and after gives
                            ' the ceiling of N1*R. For example, N1=10 and R=1.41 give
                            ' Int(-14.1)=-15, so the result is 15. The rewrite is skipped when
                            ' UseR is N2 or either entry equals ConstantKeyValue(9).
                            value = Math.Abs(Int(-pt.DataMatrix(pt.iN1, i) * pt.DataMatrix(pt.iN2_R_Perc, i)))
                        End If
                    End If
                End If
            Case _PlotDataInputType.CategoricalGroups
                If iType = pt.iLegendParm Then
                    ' Only when the legend is parameter 1 and that parameter has more than one
                    ' value is its entry replaced by the constant ConstantKeyValue(0).
                    If pt.iLegendParm = 1 AndAlso pt.Num(pt.iLegendParm) > 1 Then
                        value = ConstantTable2.ConstantKeyValue(0)
                    End If
                End If
        End Select
        ComputeDataInputValue = value
    End Function
    ''' <summary>
    ''' Total sample size at point i. Under N1andN2 with UseR set to R, N2 comes from
    ''' iN2_alt_if_Using_Percent when that index is positive. An index of -1 means the iN2_R_Perc
    ''' column already holds N2; otherwise N2 is the unrounded product N1*R. Under N1andR, N2 is
    ''' rounded, so N1=10 and R=1.47 give 10+15=25. Under NandPercent, the N1 entry is the total,
    ''' and any other type returns 0.
    ''' </summary>
    Public Function ComputeSampleSize(ByVal i As Integer, ByRef pt As PassStructures.PassPlotType) As Double
        Dim N1, N2 As Double
        Select Case pt.SampleSizeType
            Case _SampleSizeType.N1andN2
                N1 = pt.DataMatrix(pt.iN1, i)
                If pt.UseR = _UseRType.R Then
                    If pt.iN2_alt_if_Using_Percent > 0 Then
                        N2 = pt.DataMatrix(pt.iN2_alt_if_Using_Percent, i)
                    ElseIf pt.iN2_alt_if_Using_Percent = -1 Then
                        N2 = pt.DataMatrix(pt.iN2_R_Perc, i)
                    Else
                        N2 = pt.DataMatrix(pt.iN1, i) * pt.DataMatrix(pt.iN2_R_Perc, i)
                    End If
                Else
                    N2 = pt.DataMatrix(pt.iN2_R_Perc, i)
                End If
                ComputeSampleSize = N1 + N2
            Case _SampleSizeType.N1andR
                N1 = pt.DataMatrix(pt.iN1, i)
                N2 = Math.Abs(NumericHelpers.RoundHalfAway(pt.DataMatrix(pt.iN1, i) * pt.DataMatrix(pt.iN2_R_Perc, i)))
                ComputeSampleSize = N1 + N2
            Case _SampleSizeType.NandPercent
                ComputeSampleSize = pt.DataMatrix(pt.iN1, i)
        End Select
    End Function
    ''' <summary>
    ''' Reflects D about ConstantKeyValue(0). Entries equal to ConstantKeyValue(9) pass through
    ''' unchanged, so they stay recognisable after inversion.
    ''' </summary>
    Function InvertValue(ByVal D As Double) As Double
        If D = ConstantTable2.ConstantKeyValue(9) Then
            InvertValue = ConstantTable2.ConstantKeyValue(9)
        Else
            InvertValue = ConstantTable2.ConstantKeyValue(0) - D
        End If
    End Function
    ''' <summary>
    ''' Maps ConstantKeyValue(9) to ConstantKeyValue(5) and returns every other value as is.
    ''' </summary>
    Function NormalizeValue(ByVal D As Double) As Double
        If D = ConstantTable2.ConstantKeyValue(9) Then
            NormalizeValue = ConstantTable2.ConstantKeyValue(5)
        Else
            NormalizeValue = D
        End If
    End Function
    ''' <summary>
    ''' Combines the two above: ConstantKeyValue(9) becomes ConstantKeyValue(5), and any other value
    ''' is reflected about ConstantKeyValue(0).
    ''' </summary>
    Function InvertOrDefault(ByVal D As Double) As Double
        If D = ConstantTable2.ConstantKeyValue(9) Then
            InvertOrDefault = ConstantTable2.ConstantKeyValue(5)
        Else
            InvertOrDefault = ConstantTable2.ConstantKeyValue(0) - D
        End If
    End Function
    ''' <summary>
    ''' Finds the indices of the largest and second-largest D(k) for k=1..n, skipping m, iX4 and
    ''' iX5. It does nothing once both iX4 and iX5 are set. Comparisons are strict, so ties keep the
    ''' earlier index, and only counts above 0 are picked. For example, D(1..3)=3,7,5 gives a
    ''' largest at 2 and a second at 3.
    ''' </summary>
    Sub FindPeakIndices(ByVal n As Integer, ByRef D() As Integer, ByRef m As Integer, ByRef iX4 As Integer, ByRef iX5 As Integer, Optional ByVal iX2 As Integer = 0)
        Dim iX1, iX3, k, jX2, Val2 As Integer
        If Not (iX4 > 0 And iX5 > 0) Then
            iX1 = 0
            Val2 = 0
            iX3 = 0
            jX2 = 0
            For k = 1 To n
                If Not (k = m) And Not (k = iX4) And Not (k = iX5) Then
                    If (iX1 < D(k)) Then
                        If Val2 < iX1 Then
                            Val2 = iX1
                            jX2 = iX3
                        End If
                        iX1 = D(k)
                        iX3 = k
                    ElseIf (Val2 < D(k)) Then
                        Val2 = D(k)
                        jX2 = k
                    End If
                End If
            Next k
            ' When iX4 is free, it normally takes the largest index and iX5 takes the second. If
            ' the largest index equals the caller's iX2, the two swap, so iX4 avoids iX2. When iX4
            ' was already given, the loop excluded it, and iX5 takes the largest remaining index.
            If (iX4 = 0) Then
                If iX2 > 0 Then
                    If iX3 = iX2 Then
                        iX4 = jX2
                        If (iX5 = 0) Then iX5 = iX3
                    Else
                        iX4 = iX3
                        If (iX5 = 0) Then iX5 = jX2
                    End If
                Else
                    iX4 = iX3
                    If (iX5 = 0) Then iX5 = jX2
                End If
            Else
                If (iX5 = 0) Then iX5 = iX3
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills whichever of iX1, iX2 and iX3 are 0 with distinct indices from 1..m, in the order
    ''' GradientSorter.SortIndices returns them. Indices below iX6, as well as l and the indices
    ''' already set, are never chosen. Nothing runs when all three are already set.
    ''' </summary>
    Sub AssignCategoryIndices(ByVal m As Integer, ByRef D() As Integer, ByRef l As Integer, ByRef iX1 As Integer, ByRef iX2 As Integer, Optional ByRef iX3 As Integer = 0, Optional ByVal iX4 As Integer = 0, Optional ByVal iX5 As Integer = 0, Optional ByVal iX6 As Integer = 0)
        If Not (iX1 > 0 And iX2 > 0 And iX3 > 0) Then
            Dim j As Integer
            Dim iXAddress() As Integer
            Dim iXTemp(ConstantTable2.ConstantHashValue(7) - 1) As Integer
            If iX6 = 0 Then iX6 = 1
            ' D2 is a copy of D with every entry before iX6 set to -1. The default iX6 of 1 masks
            ' nothing.
            Dim D2(m) As Integer
            For j = 1 To m
                If j < iX6 Then
                    D2(j) = -1
                Else
                    D2(j) = D(j)
                End If
            Next j
            Dim iCount As Integer = 1
            iCount = m
            GradientSorter.SortIndices(iCount, m, D2, iXAddress)
            For j = 1 To iCount
                If iXAddress(j) >= iX6 Then
                    If Not (iXAddress(j) = l) And Not (iXAddress(j) = iX1) And Not (iXAddress(j) = iX2) And Not (iXAddress(j) = iX3) Then
                        ' Collects up to three candidates into the iXTemp slots 1,
                        ' ConstantHashValue(2) and ConstantHashValue(12), filling the first empty
                        ' slot each time. The walk stops once the last slot is filled.
                        If iXTemp(1) = 0 Then
                            iXTemp(1) = iXAddress(j)
                        ElseIf iXTemp(ConstantTable2.ConstantHashValue(2)) = 0 Then
                            iXTemp(ConstantTable2.ConstantHashValue(2)) = iXAddress(j)
                        ElseIf iXTemp(ConstantTable2.ConstantHashValue(12)) = 0 Then
                            iXTemp(ConstantTable2.ConstantHashValue(12)) = iXAddress(j)
                            Exit For
                        End If
                    End If
                End If
            Next j
            ' Each unset output takes the first positive candidate. iX1 skips a candidate equal to
            ' iX4, and iX2 skips one equal to iX5. A taken slot is negated so the later outputs
            ' cannot reuse it. If no candidate fits, the output stays 0.
            If iX1 = 0 Then
                For j = 1 To ConstantTable2.ConstantHashValue(12)
                    If (iXTemp(j) > 0 AndAlso iXTemp(j) <> iX4) Then
                        iX1 = iXTemp(j)
                        iXTemp(j) *= -1
                        Exit For
                    End If
                Next j
            End If
            If iX2 = 0 Then
                For j = 1 To ConstantTable2.ConstantHashValue(12)
                    If (iXTemp(j) > 0 AndAlso iXTemp(j) <> iX5) Then
                        iX2 = iXTemp(j)
                        iXTemp(j) *= -1
                        Exit For
                    End If
                Next j
            End If
            If iX3 = 0 Then
                For j = 1 To ConstantTable2.ConstantHashValue(12)
                    If (iXTemp(j) > 0) Then
                        iX3 = iXTemp(j)
                        iXTemp(j) *= -1
                        Exit For
                    End If
                Next j
            End If
        End If
    End Sub
    Sub ResetChartDefaults(ByRef EnteredLine As Integer, ByRef ct As PassStructures.PassChartType, ByRef pt As PassStructures.PassPlotType, ByRef p() As PassStructures.PanelObjType)
        ' Sets only the Interactive and PowerDisplay fields of ct, each to a fixed
        ' ConstantHashValue entry.
        ct.Interactive = ConstantTable2.ConstantHashValue(88)
        ct.PowerDisplay = ConstantTable2.ConstantHashValue(66)
    End Sub
    ''' <summary>
    ''' The label texts of one procedure plot (ChartStyler.BuildPlotData, title type other than 2):
    ''' the axis texts are the names (ParmIdStr) of the parameters in the Y, X and Z roles, the
    ''' title is the test name, and the second title line lists the other parameters with their
    ''' values in column k, the last column of the combination.
    ''' </summary>
    Sub AxisTitles(ByVal k As Integer, ByRef SPIN As ChartModel.SpInParmsType, ByRef pt As PassStructures.PassPlotType)
        FillAxisTitles(k, SPIN, pt, pt.ParmIdStr)
    End Sub
    ''' <summary>
    ''' Title type 2: as AxisTitles, with the parameters named by their labels (LabelIdStr).
    ''' </summary>
    Sub AxisTitles1(ByVal k As Integer, ByRef SPIN As ChartModel.SpInParmsType, ByRef pt As PassStructures.PassPlotType)
        FillAxisTitles(k, SPIN, pt, pt.LabelIdStr)
    End Sub
    Private Sub FillAxisTitles(ByVal k As Integer, ByRef SPIN As ChartModel.SpInParmsType, ByRef pt As PassStructures.PassPlotType, ByVal names() As String)
        SPIN.Labels.YText = ParameterName(pt.iYAxisParm, names)
        SPIN.Labels.XText = ParameterName(pt.iXAxisParm, names)
        SPIN.Labels.ZText = ParameterName(pt.iZAxisParm, names)
        SPIN.Labels.TitleText = pt.ChartTitles.TestName
        ' Parameters 1..NumParameters that hold none of the Y, X, Z or legend roles are joined as
        ' name=value, separated by ", ", for example "A=0.05, B=2". Values go through
        ' GetPlotValue, so inverted power and rebuilt sizes read as plotted.
        Dim line As String = ""
        For p As Integer = 1 To pt.NumParameters
            If p <> pt.iYAxisParm AndAlso p <> pt.iXAxisParm AndAlso p <> pt.iZAxisParm AndAlso p <> pt.iLegendParm Then
                If Len(line) > 0 Then line &= ", "
                line &= ParameterName(p, names) & "=" & CStr(GetPlotValue(k, p, pt))
            End If
        Next
        SPIN.Labels.TitleLineTwo = line
    End Sub
    ''' <summary>The name of parameter p in names; an unused role (0) or a name not held is empty.</summary>
    Private Function ParameterName(ByVal p As Integer, ByVal names() As String) As String
        If p <= 0 OrElse names Is Nothing OrElse p > names.GetUpperBound(0) Then Return ""
        Return names(p)
    End Function
End Module
