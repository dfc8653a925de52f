' Manages the settings and per-stage results of group-sequential spending records
' (SpendingFnType), writes the design's binding notes to a report, and computes standardized test
' values from per-element arrays. A spending record is first copied with CopySpendingFunction and
' sized with AllocateSpendingArrays; only then can the per-stage copy and scaling methods write
' into its arrays at a given stage index. The report methods read the design number and the
' Binding flags of a LookType and append fixed label/text pairs through ArgumentPacker. The
' numeric functions sum elements 1..n, form means and a standard error, and return
' ConstantTable2.ConstantKeyValue(9) when the count is zero or the standard error is not positive.
Partial Friend Module BoundaryCalculator

    ''' <summary>
    ''' Copies only the design settings (function, parameter, binding, boundary type, skips and
    ''' direction); the per-stage spent and boundary arrays are not copied and must be sized
    ''' separately with AllocateSpendingArrays.
    ''' </summary>
    Public Sub CopySpendingFunction(which As SpendingFnType, ByRef spend As SpendingFnType)
        '====================================================================
        'Purpose: copy the SpendingFnType (Group-sequential designs)
        '====================================================================
        spend.FuncID = which.FuncID
        spend.FuncParm = which.FuncParm
        spend.KeepOverlapped = which.KeepOverlapped
        spend.Binding = which.Binding
        spend.BoundaryType = which.BoundaryType
        spend.NumSkipped = which.NumSkipped
        spend.TestDirection = which.TestDirection
        ' Skipped and FuncCustom are cloned, so the two records do not share element storage and
        ' later edits to one leave the other unchanged; when the source array is Nothing, the
        ' target keeps whatever array it already had rather than being cleared.
        If IsNothing(which.Skipped) = False Then spend.Skipped = CType(which.Skipped.Clone, Integer())
        If IsNothing(which.FuncCustom) = False Then spend.FuncCustom = CType(which.FuncCustom.Clone, Double())
    End Sub

    ''' <summary>
    ''' Must run before the per-index copy methods below, because they assign into these arrays and
    ''' would fail on unallocated arrays.
    ''' </summary>
    Public Sub AllocateSpendingArrays(stages As Integer, ByRef spend As SpendingFnType)

        ' ReDim with upper bound stages gives stages+1 zeroed slots (indices 0..stages), so stage
        ' numbers 1..stages index directly; for example, stages = 3 gives four slots. ReDim
        ' without Preserve discards any earlier values.
        ReDim spend.LoSpentCum(stages)
        ReDim spend.LoSpentInc(stages)
        ReDim spend.LoSpentPctCum(stages)
        ReDim spend.LoSpentPctInc(stages)
        ReDim spend.LowBoundZ(stages)
        ReDim spend.HiSpentCum(stages)
        ReDim spend.HiSpentInc(stages)
        ReDim spend.HiSpentPctCum(stages)
        ReDim spend.HiSpentPctInc(stages)
        ReDim spend.HighBoundZ(stages)
        ReDim spend.TotSpentCum(stages)
        ReDim spend.TotSpentInc(stages)
        ReDim spend.TotSpentPctCum(stages)
        ReDim spend.TotSpentPctInc(stages)

    End Sub

    ''' <summary>
    ''' Fills SpendLo's Hi* entries at interimNumIdx from SpendHi's Lo* entries (cumulative,
    ''' incremental and both percentage forms). The index must lie within both records' arrays as
    ''' sized by AllocateSpendingArrays.
    ''' </summary>
    Public Sub CopyHiSpentCumulativeAt(ByVal interimNumIdx As Integer, ByRef SpendHi As SpendingFnType,
                                       ByRef SpendLo As SpendingFnType)

        SpendLo.HiSpentCum(interimNumIdx) = SpendHi.LoSpentCum(interimNumIdx)
        SpendLo.HiSpentInc(interimNumIdx) = SpendHi.LoSpentInc(interimNumIdx)
        SpendLo.HiSpentPctCum(interimNumIdx) = SpendHi.LoSpentPctCum(interimNumIdx)
        SpendLo.HiSpentPctInc(interimNumIdx) = SpendHi.LoSpentPctInc(interimNumIdx)

    End Sub

    ''' <summary>
    ''' Copies the four Lo* values at interimNumIdx from SpendHi into the same Lo* fields of
    ''' SpendLo; other stages are not touched.
    ''' </summary>
    Public Sub CopyLoSpentCumulativeAt(ByVal interimNumIdx As Integer, ByRef SpendHi As SpendingFnType,
                                       ByRef SpendLo As SpendingFnType)

        SpendLo.LoSpentCum(interimNumIdx) = SpendHi.LoSpentCum(interimNumIdx)
        SpendLo.LoSpentInc(interimNumIdx) = SpendHi.LoSpentInc(interimNumIdx)
        SpendLo.LoSpentPctCum(interimNumIdx) = SpendHi.LoSpentPctCum(interimNumIdx)
        SpendLo.LoSpentPctInc(interimNumIdx) = SpendHi.LoSpentPctInc(interimNumIdx)

    End Sub

    ''' <summary>
    ''' Amounts are scaled by ConstantTable2.ConstantKeyValue(8) while the percentage fields are
    ''' copied unscaled; for example, a LoSpentCum of 0.01 becomes 0.01 times that constant in
    ''' TotSpentCum.
    ''' </summary>
    Public Sub ComputeTotalSpentCumulativeAt(ByVal interimNumIdx As Integer, ByRef SpendHi As SpendingFnType,
                                             ByRef SpendTot As SpendingFnType)

        SpendTot.TotSpentCum(interimNumIdx) = SpendHi.LoSpentCum(interimNumIdx) * ConstantTable2.ConstantKeyValue(8)
        SpendTot.TotSpentInc(interimNumIdx) = SpendHi.LoSpentInc(interimNumIdx) * ConstantTable2.ConstantKeyValue(8)
        SpendTot.TotSpentPctCum(interimNumIdx) = SpendHi.LoSpentPctCum(interimNumIdx)
        SpendTot.TotSpentPctInc(interimNumIdx) = SpendHi.LoSpentPctInc(interimNumIdx)

    End Sub

    ''' <summary>
    ''' Pads the report with up to two empty text lines while the view's CurrentRow is below
    ''' NumberRows.
    ''' </summary>
    Public Sub FlushReport(theFormType As PassStructures.HeType)
        If GlobalState.ViewState.CurrentRow < GlobalState.ViewState.NumberRows Then
            ArgumentPacker.WriteEmptyText(theFormType)
        End If

        ' The row state is read again after the first write, so the second empty line is written
        ' only if CurrentRow is still below NumberRows at this point.
        If GlobalState.ViewState.CurrentRow < GlobalState.ViewState.NumberRows Then
            ArgumentPacker.WriteEmptyText(theFormType)
        End If
    End Sub

    ''' <summary>
    ''' Designs 1 to 3 add nothing, and so does any GSDesign value outside 1 to 9. Designs 4, 5, 7
    ''' and 8 add one line chosen by the efficacy-futility Binding flag. Designs 6 and 9 combine
    ''' that flag with the harm-futility flag.
    ''' </summary>
    Public Sub ValidateLookupBindings(which As LookType, ByRef report As PassStructures.HeType)

        '====================================================================
        ' Adds the notes on binding or non-binding futility boundaries
        '  that apply to the selected group-sequential design
        '====================================================================
        Select Case which.GSDesign
            Case 1, 2, 3

            Case 4, 7
                ' A Binding of 0 selects one text; any non-zero value selects the other.
                If which.BoundaryFutilityEfficacySpending.Binding = 0 Then
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1438865), 0, StringTable.GetString(1439018), 0, report, ConstantTable2.ConstantHashValue(12))
                Else
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1438865), 0, StringTable.GetString(1439441), 0, report, ConstantTable2.ConstantHashValue(12))
                End If

            Case 5, 8
                If which.BoundaryFutilityEfficacySpending.Binding = 0 Then
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1438865), 0, StringTable.GetString(1439018), 0, report, ConstantTable2.ConstantHashValue(12))
                Else
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1438865), 0, StringTable.GetString(1439441), 0, report, ConstantTable2.ConstantHashValue(12))
                End If

            Case 6, 9
                ' When both flags are 0, one shared line is written. When the flags differ, two
                ' lines with separate labels are written, each paired with the text that matches
                ' its own flag. Any other combination, such as both 1, falls to the single line in
                ' the Else branch.
                If which.BoundaryFutilityEfficacySpending.Binding = 0 And which.BoundaryFutilityHarmSpending.Binding = 0 Then
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1438865), 0, StringTable.GetString(1439018), 0, report, ConstantTable2.ConstantHashValue(12))
                ElseIf which.BoundaryFutilityEfficacySpending.Binding = 0 And which.BoundaryFutilityHarmSpending.Binding = 1 Then
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1439648), 0, StringTable.GetString(1439018), 0, report, ConstantTable2.ConstantHashValue(12))
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1439639), 0, StringTable.GetString(1439441), 0, report, ConstantTable2.ConstantHashValue(12))
                ElseIf which.BoundaryFutilityEfficacySpending.Binding = 1 And which.BoundaryFutilityHarmSpending.Binding = 0 Then
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1439648), 0, StringTable.GetString(1439441), 0, report, ConstantTable2.ConstantHashValue(12))
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1439639), 0, StringTable.GetString(1439018), 0, report, ConstantTable2.ConstantHashValue(12))
                Else
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1438865), 0, StringTable.GetString(1439441), 0, report, ConstantTable2.ConstantHashValue(12))
                End If

        End Select
    End Sub

    ''' <summary>
    ''' When once is non-zero, only one fixed line is added, whatever the design; when once is 0,
    ''' the lines depend on GSDesign and the Binding flags. A design number outside 1 to 9 adds
    ''' nothing.
    ''' </summary>
    Public Sub ValidateLookupDesign(ByVal once As Integer, which As LookType, ByRef report As PassStructures.HeType)

        If once = 0 Then
            Select Case which.GSDesign
                Case 1, 2, 3
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1437903), 0, StringTable.GetString(1437975), 0, report, ConstantTable2.ConstantHashValue(12))

                ' The first line is always added; the second line and its text depend on whether
                ' efficacy-futility Binding is 0.
                Case 4, 5, 7, 8
                    If which.BoundaryFutilityEfficacySpending.Binding = 0 Then
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1437903), 0, StringTable.GetString(1437975), 0, report, ConstantTable2.ConstantHashValue(12))
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1427384), 0, StringTable.GetString(1437975), 0, report, ConstantTable2.ConstantHashValue(12))
                    Else
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1437903), 0, StringTable.GetString(1437975), 0, report, ConstantTable2.ConstantHashValue(12))
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1427431), 0, StringTable.GetString(1432272), 0, report, ConstantTable2.ConstantHashValue(12))
                    End If

                Case 6
                    ' Traced by flags: both 0 gives two lines (1437903, 1427384); mixed flags give
                    ' those two plus 1427431; anything else gives 1437903 with 1427431.
                    If which.BoundaryFutilityEfficacySpending.Binding = 0 And which.BoundaryFutilityHarmSpending.Binding = 0 Then
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1437903), 0, StringTable.GetString(1437975), 0, report, ConstantTable2.ConstantHashValue(12))
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1427384), 0, StringTable.GetString(1437975), 0, report, ConstantTable2.ConstantHashValue(12))
                    ElseIf which.BoundaryFutilityEfficacySpending.Binding = 0 And which.BoundaryFutilityHarmSpending.Binding = 1 Then
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1437903), 0, StringTable.GetString(1437975), 0, report, ConstantTable2.ConstantHashValue(12))
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1427384), 0, StringTable.GetString(1437975), 0, report, ConstantTable2.ConstantHashValue(12))
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1427431), 0, StringTable.GetString(1432272), 0, report, ConstantTable2.ConstantHashValue(12))
                    ElseIf which.BoundaryFutilityEfficacySpending.Binding = 1 And which.BoundaryFutilityHarmSpending.Binding = 0 Then
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1437903), 0, StringTable.GetString(1437975), 0, report, ConstantTable2.ConstantHashValue(12))
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1427384), 0, StringTable.GetString(1437975), 0, report, ConstantTable2.ConstantHashValue(12))
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1427431), 0, StringTable.GetString(1432272), 0, report, ConstantTable2.ConstantHashValue(12))
                    Else
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1437903), 0, StringTable.GetString(1437975), 0, report, ConstantTable2.ConstantHashValue(12))
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1427431), 0, StringTable.GetString(1432272), 0, report, ConstantTable2.ConstantHashValue(12))
                    End If

                Case 9
                    ' Follows the same flag pattern as design 6 but never adds the 1437903 line,
                    ' so both 0 gives one line and mixed flags give two.
                    If which.BoundaryFutilityEfficacySpending.Binding = 0 And which.BoundaryFutilityHarmSpending.Binding = 0 Then
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1427384), 0, StringTable.GetString(1437975), 0, report, ConstantTable2.ConstantHashValue(12))
                    ElseIf which.BoundaryFutilityEfficacySpending.Binding = 0 And which.BoundaryFutilityHarmSpending.Binding = 1 Then
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1427384), 0, StringTable.GetString(1437975), 0, report, ConstantTable2.ConstantHashValue(12))
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1427431), 0, StringTable.GetString(1432272), 0, report, ConstantTable2.ConstantHashValue(12))
                    ElseIf which.BoundaryFutilityEfficacySpending.Binding = 1 And which.BoundaryFutilityHarmSpending.Binding = 0 Then
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1427384), 0, StringTable.GetString(1437975), 0, report, ConstantTable2.ConstantHashValue(12))
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1427431), 0, StringTable.GetString(1432272), 0, report, ConstantTable2.ConstantHashValue(12))
                    Else
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1427431), 0, StringTable.GetString(1432272), 0, report, ConstantTable2.ConstantHashValue(12))
                    End If

            End Select
        Else
            ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1432374), 0, StringTable.GetString(1432272), 0, report, ConstantTable2.ConstantHashValue(12))
        End If
    End Sub

    ''' <summary>
    ''' Averages ZValsArray(1..NumElts), with element 0 not read, and standardizes the mean against
    ''' NullValue, using sqrt(NullValue/NumElts) as the standard error. For example, the values 3
    ''' and 5 with NullValue 2 give mean 4 and standard error 1, so the result is 2. The Double
    ''' result is returned boxed in an Object. The array must hold at least NumElts+1 elements.
    ''' </summary>
    Public Function ComputeLowerBoundZScore(ByRef NumElts As Integer, ByRef ZValsArray() As Double,
     ByRef NullValue As Double) As Object

        Dim I As Integer
        Dim Numerator, Mean, StdErr As Double

        Numerator = 0
        For I = 1 To NumElts
            Numerator = Numerator + ZValsArray(I)
        Next I

        ' A count of zero or less skips the division and returns the fallback constant instead.
        If NumElts > 0 Then
            Mean = Numerator / NumElts
            StdErr = Math.Sqrt(NullValue / NumElts)
            ' A negative NullValue makes Math.Sqrt return NaN, and NaN > 0 is False, so that case
            ' also returns the fallback constant.
            If StdErr > 0 Then
                ComputeLowerBoundZScore = (Mean - NullValue) / StdErr
            Else
                ComputeLowerBoundZScore = ConstantTable2.ConstantKeyValue(9)
            End If
        Else
            ComputeLowerBoundZScore = ConstantTable2.ConstantKeyValue(9)
        End If
    End Function

    ''' <summary>
    ''' Two-sample statistic: the difference of the means divided by sqrt(Mean1/NumElts1 +
    ''' Mean2/NumElts2). For example, sums 12 over 3 and 4 over 2 give means 4 and 2 and a standard
    ''' error of sqrt(4/3 + 1) ≈ 1.528, so the result is about 1.309.
    ''' </summary>
    Public Function ComputeTStatistic(ByRef NumElts1 As Integer, ByRef NumElts2 As Integer,
     ByRef SumArray1() As Double, ByRef SumArray2() As Double) As Object

        Dim I As Integer
        Dim Numerator1, Numerator2, Mean1, Mean2, StdErr As Double

        Numerator1 = 0
        For I = 1 To NumElts1
            Numerator1 = Numerator1 + SumArray1(I)
        Next I

        Numerator2 = 0
        For I = 1 To NumElts2
            Numerator2 = Numerator2 + SumArray2(I)
        Next I

        ' Both counts must be positive; if either is zero, the fallback constant is returned even
        ' when the other sample has data.
        If (NumElts1 > 0) And (NumElts2 > 0) Then
            Mean1 = Numerator1 / NumElts1
            Mean2 = Numerator2 / NumElts2
            StdErr = Math.Sqrt(Mean1 / NumElts1 + Mean2 / NumElts2)
            If StdErr > 0 Then
                ComputeTStatistic = (Mean1 - Mean2) / StdErr
            Else
                ComputeTStatistic = ConstantTable2.ConstantKeyValue(9)
            End If
        Else
            ComputeTStatistic = ConstantTable2.ConstantKeyValue(9)
        End If
    End Function

    ''' <summary>
    ''' Same mean and standard error as ComputeLowerBoundZScore, but the numerator is shifted by
    ''' zCriticalValue before dividing. SignCode 1 subtracts the shift; every other code adds it.
    ''' With mean 4, NullValue 2, two elements and zCriticalValue 1, SignCode 1 gives 1 and any
    ''' other code gives 3.
    ''' </summary>
    Public Function ComputeUpperBoundZScore(ByRef NumElts As Integer, ByRef ZVal() As Double,
     ByRef NullValue As Double, ByRef SignCode As Integer, ByRef zCriticalValue As Double) As Object

        Dim I As Integer
        Dim Numerator, Mean, StdErr As Double

        Numerator = 0
        For I = 1 To NumElts
            Numerator = Numerator + ZVal(I)
        Next I

        If NumElts > 0 Then
            Mean = Numerator / NumElts
            StdErr = Math.Sqrt(NullValue / NumElts)
            If StdErr > 0 Then
                Select Case SignCode
                    Case 1
                        ComputeUpperBoundZScore = (Mean - NullValue - zCriticalValue) / StdErr
                    Case Else
                        ComputeUpperBoundZScore = (Mean - NullValue + zCriticalValue) / StdErr
                End Select
            Else
                ComputeUpperBoundZScore = ConstantTable2.ConstantKeyValue(9)
            End If
        Else
            ComputeUpperBoundZScore = ConstantTable2.ConstantKeyValue(9)
        End If
    End Function

    ''' <summary>
    ''' Two-sample form of the shifted statistic: the mean difference moved by zCriticalValue and
    ''' divided by sqrt(Mean1/NumElts1 + Mean2/NumElts2). Non-positive counts or a non-positive
    ''' standard error give the fallback constant.
    ''' </summary>
    Public Function ComputeHighBoundSpent(ByRef NumElts1 As Integer, ByRef NumElts2 As Integer,
     ByRef SumArray1() As Double, ByRef SumArray2() As Double, ByRef SignCode As Integer,
     ByRef zCriticalValue As Double) As Object

        Dim I As Integer
        Dim Numerator1, Numerator2, Mean1, Mean2, StdErr As Double

        Numerator1 = 0
        For I = 1 To NumElts1
            Numerator1 = Numerator1 + SumArray1(I)
        Next I

        Numerator2 = 0
        For I = 1 To NumElts2
            Numerator2 = Numerator2 + SumArray2(I)
        Next I

        If (NumElts1 > 0) And (NumElts2 > 0) Then
            Mean1 = Numerator1 / NumElts1
            Mean2 = Numerator2 / NumElts2
            StdErr = Math.Sqrt(Mean1 / NumElts1 + Mean2 / NumElts2)
            If StdErr > 0 Then
                ComputeHighBoundSpent = (Mean1 - Mean2) / StdErr
                ' SignCode 1 subtracts zCriticalValue from the mean difference and any other value
                ' adds it, matching the sign rule of ComputeUpperBoundZScore.
                Select Case SignCode
                    Case 1
                        ComputeHighBoundSpent = (Mean1 - Mean2 - zCriticalValue) / StdErr
                    Case Else
                        ComputeHighBoundSpent = (Mean1 - Mean2 + zCriticalValue) / StdErr
                End Select
            Else
                ComputeHighBoundSpent = ConstantTable2.ConstantKeyValue(9)
            End If
        Else
            ComputeHighBoundSpent = ConstantTable2.ConstantKeyValue(9)
        End If
    End Function

    ''' <summary>
    ''' Mirror of ComputeUpperBoundZScore with the sign of the shift reversed. With mean 4,
    ''' NullValue 2, two elements and zCriticalValue 1, SignCode 1 gives (4-2+1)/1 = 3 and any other
    ''' code gives 1.
    ''' </summary>
    Public Function ComputeLowerBoundSpent(ByRef NumElts As Integer, ByRef ZVal() As Double,
     ByRef NullValue As Double, ByRef SignCode As Integer, ByRef zCriticalValue As Double) As Object

        Dim I As Integer
        Dim Numerator, Mean, StdErr As Double

        Numerator = 0
        For I = 1 To NumElts
            Numerator = Numerator + ZVal(I)
        Next I

        If NumElts > 0 Then
            Mean = Numerator / NumElts
            ' The standard error again comes from NullValue alone, so the spread of the ZVal
            ' elements does not affect the result, only their mean.
            StdErr = Math.Sqrt(NullValue / NumElts)
            If StdErr > 0 Then
                Select Case SignCode
                    Case 1
                        ComputeLowerBoundSpent = (Mean - NullValue + zCriticalValue) / StdErr
                    Case Else
                        ComputeLowerBoundSpent = (Mean - NullValue - zCriticalValue) / StdErr
                End Select
            Else
                ComputeLowerBoundSpent = ConstantTable2.ConstantKeyValue(9)
            End If
        Else
            ComputeLowerBoundSpent = ConstantTable2.ConstantKeyValue(9)
        End If
    End Function

End Module
