Option Explicit On

''' <summary>
''' The group-sequential report writers that the design modules (DesignUtilities, DesignWorkflow,
''' GroupSeqDesignModule, GroupSeqDesigner2, GroupSeqReportModule, GroupSequentialDesigner/3/5,
''' GroupSequentialReport2/4, DesignSheetWriter) call under their own names. Each module's
''' Names.vb piece forwards its calls here. Everything is read from the looks the design routines
''' have filled (boundaries, spending, the power spend of Del(1)); nothing is recomputed or
''' simulated here. Titles are the spending functions' own names; no report text is invented, so
''' the column titles stay empty.
''' </summary>
Friend Module GroupSeqReportWriters

    ''' <summary>The module's own line-direction routine, handed to the plot builder.</summary>
    Friend Delegate Sub LineDirectionSetter(ByRef parms As ChartModel.SpInParmsType, ByRef looks() As BoundaryCalculator.LookType)

    ''' <summary>arr(index), or missingValue when the array is not there or too short.</summary>
    Friend Function GsValueAt(ByVal arr() As Double, ByVal index As Integer, ByVal missingValue As Double) As Double
        If arr Is Nothing OrElse index < 0 OrElse index > arr.GetUpperBound(0) Then Return missingValue
        Return arr(index)
    End Function

    ''' <summary>value in pattern, or "" for the missing value (an open bound).</summary>
    Friend Function GsCell(ByVal value As Double, ByVal pattern As String, ByVal missingValue As Double) As String
        If value = missingValue OrElse Double.IsNaN(value) Then Return ""
        If String.IsNullOrEmpty(pattern) Then Return CStr(value)
        Return TextFormatter.FormatWithPattern(value, pattern)
    End Function

    ''' <summary>The stage count of the look: NumStages, else the caller's count.</summary>
    Friend Function GsStageCount(ByRef looks() As BoundaryCalculator.LookType, ByVal lookIndex As Integer, ByVal fallback As Integer) As Integer
        If looks Is Nothing OrElse lookIndex < 0 OrElse lookIndex > looks.GetUpperBound(0) Then Return 0
        If looks(lookIndex).NumStages > 0 Then Return looks(lookIndex).NumStages
        Return fallback
    End Function

    Private Function SafeLook(ByVal lookIndex As Integer, ByRef looks() As BoundaryCalculator.LookType) As Integer
        If looks Is Nothing Then Return -1
        If lookIndex < 0 OrElse lookIndex > looks.GetUpperBound(0) Then Return 0
        Return lookIndex
    End Function

    Private Sub FlushTable(ByRef header As PassStructures.HeType)
        ArgumentPacker.FinishReportTable(header, 1, -1, "", "", 0, PASS_2025.Enums._Precision.Zero)
    End Sub

    ''' <summary>
    ''' One spending set of the look. Alpha sets: section 0 or 1 the efficacy set, 2 the harm set,
    ''' any other the futility-harm set. Beta sets: 0 or 1 the futility (efficacy side) set, any
    ''' other the futility-harm set. upperSide tells which bound array holds the set's boundary
    ''' (efficacy and futility-harm use the high bound, harm and futility the low bound, as the
    ''' design routines fill them).
    ''' </summary>
    Friend Function SpendingSet(ByRef look As BoundaryCalculator.LookType, ByVal section As Integer, ByVal beta As Boolean, ByRef upperSide As Boolean) As BoundaryCalculator.SpendingFnType
        If beta Then
            Select Case section
                Case 0, 1
                    upperSide = False
                    Return look.BoundaryFutilityEfficacySpending
                Case Else
                    upperSide = True
                    Return look.BoundaryFutilityHarmSpending
            End Select
        End If
        Select Case section
            Case 0, 1
                upperSide = True
                Return look.BoundaryEfficacySpending
            Case 2
                upperSide = False
                Return look.BoundaryHarmSpending
            Case Else
                upperSide = True
                Return look.BoundaryFutilityHarmSpending
        End Select
    End Function

    ''' <summary>
    ''' Writes one spending section: one row per stage with the boundary (z), the nominal level and
    ''' the incremental, cumulative and percent-cumulative spending of the chosen set, then the
    ''' level in a footer.
    ''' </summary>
    Friend Sub WriteSpendingSection(ByVal section As Integer, ByVal beta As Boolean, ByRef looks() As BoundaryCalculator.LookType, ByVal lookIndex As Integer, ByVal numStages As Integer, ByVal level As Double, ByVal boundFormat As String, ByVal probFormat As String, ByRef header As PassStructures.HeType)
        Dim li As Integer = SafeLook(lookIndex, looks)
        If li < 0 Then Exit Sub
        Dim upperSide As Boolean
        Dim fn As BoundaryCalculator.SpendingFnType = SpendingSet(looks(li), section, beta, upperSide)
        Dim stages As Integer = GsStageCount(looks, li, numStages)
        Const NoValue As Double = Double.NaN

        ArgumentPacker.SetReportTitle(If(fn.Name, ""), 0, header)
        For stage As Integer = 1 To stages
            Dim bound, spentInc, spentCum, pctCum As Double
            If upperSide Then
                bound = GsValueAt(fn.HighBoundZ, stage, NoValue)
                spentInc = GsValueAt(fn.HiSpentInc, stage, NoValue)
                spentCum = GsValueAt(fn.HiSpentCum, stage, NoValue)
                pctCum = GsValueAt(fn.HiSpentPctCum, stage, NoValue)
            Else
                bound = GsValueAt(fn.LowBoundZ, stage, NoValue)
                spentInc = GsValueAt(fn.LoSpentInc, stage, NoValue)
                spentCum = GsValueAt(fn.LoSpentCum, stage, NoValue)
                pctCum = GsValueAt(fn.LoSpentPctCum, stage, NoValue)
            End If
            Dim row() As Object = {stage, _
                GsCell(GsValueAt(looks(li).TimeVal, stage, NoValue), probFormat, NoValue), _
                GsCell(bound, boundFormat, NoValue), _
                GsCell(GsValueAt(fn.NominalLevel, stage, NoValue), probFormat, NoValue), _
                GsCell(spentInc, probFormat, NoValue), _
                GsCell(spentCum, probFormat, NoValue), _
                GsCell(pctCum, probFormat, NoValue)}
            ArgumentPacker.AppendTableRow(row, header)
        Next stage
        ArgumentPacker.AddFooter1Indexed(GsCell(level, probFormat, NoValue), 0, header, 0)
        FlushTable(header)
    End Sub

    ''' <summary>
    ''' Fills the per-stage table of a design pass from the looks and returns the totals. mode 1 is
    ''' the alternative (the power spend of Del(1)), mode 0 the null (the alpha spent by the
    ''' efficacy and futility sets). resultHigh is the upper-crossing total, resultLow the
    ''' lower-crossing total; expected1 and expected2 are the expected sample sizes of the two
    ''' groups. Table columns: 0 stage, 1 N1, 2 N2, 3 upper bound, 4 lower bound, 5 upper crossing
    ''' at the stage, 6 cumulative upper, 7 lower crossing at the stage, 8 cumulative lower.
    ''' Simulation runs (simulationCount) are not done here.
    ''' </summary>
    Friend Sub ComputeStageTable(ByVal mode As Integer, ByRef looks() As BoundaryCalculator.LookType, ByVal lookIndex As Integer, ByVal numStages As Integer, ByRef resultLow As Double, ByRef resultHigh As Double, ByRef expected1 As Double, ByRef expected2 As Double, ByRef table(,) As Object, ByVal missingValue As Double, ByVal sizeFormat As String, ByVal boundFormat As String, ByVal probFormat As String)
        resultLow = 0 : resultHigh = 0 : expected1 = 0 : expected2 = 0
        Dim li As Integer = SafeLook(lookIndex, looks)
        If li < 0 Then Exit Sub
        Dim look As BoundaryCalculator.LookType = looks(li)
        Dim stages As Integer = GsStageCount(looks, li, numStages)
        Dim rows As Integer = stages
        ' The summary writers read further columns by their own indexes; those stay empty.
        Dim cols As Integer = 31
        If table IsNot Nothing Then
            rows = Math.Max(rows, table.GetUpperBound(0))
            cols = Math.Max(cols, table.GetUpperBound(1))
        End If
        ReDim table(rows, cols)

        Dim upCum As Double = 0
        Dim lowCum As Double = 0
        Dim stopped As Double = 0
        Dim lastN1 As Double = 0
        Dim lastN2 As Double = 0
        Dim power As BoundaryCalculator.PowerSpendType = Nothing
        Dim havePower As Boolean = look.Del IsNot Nothing AndAlso look.Del.GetUpperBound(0) >= 1
        If havePower Then power = look.Del(1)
        For stage As Integer = 1 To stages
            Dim up, low As Double
            If mode <> 0 AndAlso havePower Then
                up = GsValueAt(power.PowerSpend, stage, 0)
                low = GsValueAt(power.PD_Beta, stage, 0)
            Else
                up = GsValueAt(look.BoundaryEfficacySpending.HiSpentInc, stage, 0)
                low = GsValueAt(look.BoundaryFutilityEfficacySpending.LoSpentInc, stage, 0)
            End If
            upCum += up
            lowCum += low
            Dim n1 As Double = GsValueAt(look.Sample1Size, stage, lastN1)
            Dim n2 As Double = GsValueAt(look.Sample2Size, stage, lastN2)
            lastN1 = n1 : lastN2 = n2
            expected1 += (up + low) * n1
            expected2 += (up + low) * n2
            stopped += up + low
            table(stage, 0) = stage
            table(stage, 1) = GsCell(n1, sizeFormat, missingValue)
            table(stage, 2) = GsCell(n2, sizeFormat, missingValue)
            table(stage, 3) = GsCell(GsValueAt(look.BoundaryEfficacySpending.HighBoundZ, stage, missingValue), boundFormat, missingValue)
            table(stage, 4) = GsCell(GsValueAt(look.BoundaryFutilityEfficacySpending.LowBoundZ, stage, missingValue), boundFormat, missingValue)
            table(stage, 5) = GsCell(up, probFormat, missingValue)
            table(stage, 6) = GsCell(upCum, probFormat, missingValue)
            table(stage, 7) = GsCell(low, probFormat, missingValue)
            table(stage, 8) = GsCell(lowCum, probFormat, missingValue)
        Next stage
        ' Whatever has not stopped early runs to the last stage.
        If stopped < 1 Then
            expected1 += (1 - stopped) * lastN1
            expected2 += (1 - stopped) * lastN2
        End If
        resultHigh = upCum
        resultLow = lowCum
    End Sub

    ''' <summary>Writes the rows of a table filled by ComputeStageTable.</summary>
    Friend Sub WriteStageTableRows(ByRef table(,) As Object, ByVal numStages As Integer, ByRef header As PassStructures.HeType)
        If table Is Nothing Then Exit Sub
        Dim last As Integer = Math.Min(numStages, table.GetUpperBound(0))
        If last < 1 Then last = table.GetUpperBound(0)
        For stage As Integer = 1 To last
            Dim lastCol As Integer = table.GetUpperBound(1)
            While lastCol > 0 AndAlso table(stage, lastCol) Is Nothing
                lastCol -= 1
            End While
            Dim row(lastCol) As Object
            For c As Integer = 0 To lastCol
                row(c) = table(stage, c)
            Next c
            ArgumentPacker.AppendTableRow(row, header)
        Next stage
        FlushTable(header)
    End Sub

    ''' <summary>
    ''' The design's result row: the target, both sample sizes and their total, the two results
    ''' (power or alpha of the two passes), the test level and the number of stages.
    ''' </summary>
    Friend Sub WriteDesignResults(ByRef looks() As BoundaryCalculator.LookType, ByVal targetValue As Double, ByVal n1 As Double, ByVal n2 As Double, ByVal result1 As Double, ByVal result2 As Double, ByVal level As Double, ByVal probFormat As String, ByVal sizeFormat As String, ByRef header As PassStructures.HeType)
        Dim stages As Integer = 0
        If looks IsNot Nothing AndAlso looks.Length > 0 Then stages = looks(0).NumStages
        Const NoValue As Double = Double.NaN
        Dim row() As Object = {GsCell(targetValue, probFormat, NoValue), GsCell(n1, sizeFormat, NoValue), GsCell(n2, sizeFormat, NoValue), _
            GsCell(n1 + n2, sizeFormat, NoValue), GsCell(result1, probFormat, NoValue), GsCell(result2, probFormat, NoValue), _
            GsCell(level, probFormat, NoValue), stages}
        ArgumentPacker.AppendTableRow(row, header)
        FlushTable(header)
    End Sub

    ''' <summary>
    ''' A per-stage table of the look. kind 0: the boundaries (N1, N2, efficacy, futility, harm and
    ''' futility-harm z bounds). kind 1: the spending (nominal level, incremental and cumulative
    ''' alpha of the efficacy set and beta of the futility set). kind 2: the power side (effective
    ''' bounds of Del(1), its power spend and the conditional power), with the level in a footer.
    ''' </summary>
    Friend Sub WriteLookTable(ByVal kind As Integer, ByRef looks() As BoundaryCalculator.LookType, ByVal lookIndex As Integer, ByVal numStages As Integer, ByVal missingValue As Double, ByVal level As Double, ByVal sizeFormat As String, ByVal boundFormat As String, ByVal probFormat As String, ByRef header As PassStructures.HeType)
        Dim li As Integer = SafeLook(lookIndex, looks)
        If li < 0 Then Exit Sub
        Dim look As BoundaryCalculator.LookType = looks(li)
        Dim stages As Integer = GsStageCount(looks, li, numStages)
        Dim m As Double = missingValue
        For stage As Integer = 1 To stages
            Dim row() As Object
            Select Case kind
                Case 0
                    row = New Object() {stage, _
                        GsCell(GsValueAt(look.Sample1Size, stage, m), sizeFormat, m), _
                        GsCell(GsValueAt(look.Sample2Size, stage, m), sizeFormat, m), _
                        GsCell(GsValueAt(look.BoundaryEfficacySpending.HighBoundZ, stage, m), boundFormat, m), _
                        GsCell(GsValueAt(look.BoundaryFutilityEfficacySpending.LowBoundZ, stage, m), boundFormat, m), _
                        GsCell(GsValueAt(look.BoundaryHarmSpending.LowBoundZ, stage, m), boundFormat, m), _
                        GsCell(GsValueAt(look.BoundaryFutilityHarmSpending.HighBoundZ, stage, m), boundFormat, m)}
                Case 1
                    row = New Object() {stage, _
                        GsCell(GsValueAt(look.TimeVal, stage, m), probFormat, m), _
                        GsCell(GsValueAt(look.BoundaryEfficacySpending.NominalLevel, stage, m), probFormat, m), _
                        GsCell(GsValueAt(look.BoundaryEfficacySpending.HiSpentInc, stage, m), probFormat, m), _
                        GsCell(GsValueAt(look.BoundaryEfficacySpending.HiSpentCum, stage, m), probFormat, m), _
                        GsCell(GsValueAt(look.BoundaryFutilityEfficacySpending.NominalLevel, stage, m), probFormat, m), _
                        GsCell(GsValueAt(look.BoundaryFutilityEfficacySpending.LoSpentInc, stage, m), probFormat, m), _
                        GsCell(GsValueAt(look.BoundaryFutilityEfficacySpending.LoSpentCum, stage, m), probFormat, m)}
                Case Else
                    Dim hasDel As Boolean = look.Del IsNot Nothing AndAlso look.Del.GetUpperBound(0) >= 1
                    Dim effUp As Double = m, effLow As Double = m, spend As Double = m
                    If hasDel Then
                        effUp = GsValueAt(look.Del(1).EffectiveBoundUp, stage, m)
                        effLow = GsValueAt(look.Del(1).EffectiveBoundLow, stage, m)
                        spend = GsValueAt(look.Del(1).PowerSpend, stage, m)
                    End If
                    row = New Object() {stage, _
                        GsCell(effUp, boundFormat, m), GsCell(effLow, boundFormat, m), _
                        GsCell(spend, probFormat, m), _
                        GsCell(GsValueAt(look.CPwr, stage, m), probFormat, m)}
            End Select
            ArgumentPacker.AppendTableRow(row, header)
        Next stage
        If kind >= 2 Then ArgumentPacker.AddFooter1Indexed(GsCell(level, probFormat, m), 0, header, 0)
        FlushTable(header)
    End Sub

    ''' <summary>
    ''' Builds the boundary plots picked on the panel (the three plot entries the design routines
    ''' test). Each plot holds one point per stage and boundary line (x the stage, group the line:
    ''' 1 efficacy, 2 futility, 3 harm, 4 futility-harm); open bounds (missingValue) are left out.
    ''' The module's line-direction routine sets the line flags, BoundaryCalculator draws it, and
    ''' the metafile names go to gs.WmfName1 with the count in gs.NumPlots1. plotFlags(stage) is set
    ''' for every stage drawn.
    ''' </summary>
    Friend Sub BuildBoundaryPlots(ByRef gs As BoundaryCalculator.GroupSequentialType, ByRef looks() As BoundaryCalculator.LookType, ByVal lookIndex As Integer, ByVal missingValue As Double, ByRef panelValues() As PassStructures.PanelObjType, ByRef plotFlags() As Integer, ByVal setDirections As LineDirectionSetter)
        Dim li As Integer = SafeLook(lookIndex, looks)
        If li < 0 Then Exit Sub
        Dim look As BoundaryCalculator.LookType = looks(li)
        Dim stages As Integer = GsStageCount(looks, li, 0)
        Dim entries() As Integer = {ConstantTable2.ConstantHashValue(1740), ConstantTable2.ConstantHashValue(1760), ConstantTable2.ConstantHashValue(1721)}
        Dim names As New List(Of String)

        For p As Integer = 0 To entries.Length - 1
            Dim entry As Integer = entries(p)
            If panelValues Is Nothing OrElse entry > panelValues.GetUpperBound(0) Then Continue For
            If panelValues(entry).ValueArray Is Nothing OrElse panelValues(entry).ValueArray.Length = 0 Then Continue For
            If CDbl(panelValues(entry).ValueArray(0)) = 0 Then Continue For

            Dim points As New List(Of ChartModel.PlotArrayType)
            For stage As Integer = 1 To stages
                Dim bounds() As Double = { _
                    GsValueAt(look.BoundaryEfficacySpending.HighBoundZ, stage, missingValue), _
                    GsValueAt(look.BoundaryFutilityEfficacySpending.LowBoundZ, stage, missingValue), _
                    GsValueAt(look.BoundaryHarmSpending.LowBoundZ, stage, missingValue), _
                    GsValueAt(look.BoundaryFutilityHarmSpending.HighBoundZ, stage, missingValue)}
                For line As Integer = 0 To bounds.Length - 1
                    If bounds(line) = missingValue OrElse Double.IsNaN(bounds(line)) Then Continue For
                    Dim pt As New ChartModel.PlotArrayType
                    pt.XValue = stage
                    pt.YValue = bounds(line)
                    pt.Group = line + 1
                    pt.Row = stage
                    points.Add(pt)
                Next line
                If plotFlags IsNot Nothing AndAlso stage <= plotFlags.GetUpperBound(0) Then plotFlags(stage) = 1
            Next stage
            If points.Count = 0 Then Continue For

            Dim parms As New ChartModel.SpInParmsType
            parms.PlotSubType = p + 1
            parms.NumRows = points.Count
            parms.MetaFileName = IO.Path.Combine(IO.Path.GetTempPath(), "gsplot" & CStr(names.Count + 1) & ".png")
            If setDirections IsNot Nothing Then setDirections(parms, looks)
            Dim data() As ChartModel.PlotArrayType = points.ToArray()
            Dim inString As String = ""
            If panelValues(entry).DataArray IsNot Nothing AndAlso panelValues(entry).DataArray.Length > 0 AndAlso panelValues(entry).DataArray(0) IsNot Nothing Then
                inString = CStr(panelValues(entry).DataArray(0))
            End If
            BoundaryCalculator.PrepareGraphSettings(parms, data, inString)
            names.Add(parms.MetaFileName)
        Next p

        gs.NumPlots1 = names.Count
        If names.Count > 0 Then
            ReDim gs.WmfName1(names.Count)
            For i As Integer = 0 To names.Count - 1
                gs.WmfName1(i + 1) = names(i)
            Next i
        End If
    End Sub

End Module
