Option Explicit On

''' <summary>
''' The report writers GroupSequentialDesigner calls under these names; each forwards to GroupSeqReportWriters.
''' </summary>
Partial Module GroupSequentialDesigner

    ''' <summary>Fills the stage table of one design pass (first argument: 1 alternative, 0 null) and returns its totals.</summary>
    Private Sub hte(ByVal p0 As Integer, ByRef lookIndex As Integer, ByRef stageTotal As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef resultRow As Integer, ByRef resultA As Double, ByRef resultB As Double, ByRef statH1a As Double, ByRef statH1b As Double, ByRef simulationCount As Integer, ByRef panel As PASS_2025.PanelFrm, ByRef gsMean As BoundaryCalculator.GSMeanType, ByRef accrualTime As Double, ByRef hazard As Double, ByRef dropoutHazard1 As Double, ByRef dropoutHazard2 As Double, ByRef lookTimes As Double(), ByRef sizeMode As Integer, ByRef zeroBound As Double, ByRef iterationLimit As Integer, ByRef tolerance As Double, ByRef precision As Double, ByRef formatPower As String, ByRef formatProb As String, ByRef formatBound As String, ByRef formatDelta As String, ByRef tableH1 As Object(,), ByRef countsH1 As Integer(), ByRef valuesH1a As Double(), ByRef valuesH1b As Double(), ByRef rulers As PassStructures.RulerType(), ByRef header As PassStructures.HeType)
        ' The nonzero-or-zero p0 becomes the mode: when nonzero and looks has a Del(1), the
        ' crossings come from its PowerSpend and PD_Beta; otherwise from the efficacy and futility
        ' incremental spending. resultA receives the lower-crossing total, resultB the upper;
        ' statH1a and statH1b get the expected sizes of groups 1 and 2. Example: two stages with
        ' upper 0.01, 0.02, lower 0.1, 0.2 and N1 of 50, 100 give statH1a = 0.11*50 + 0.22*100 +
        ' 0.67*100 = 94.5. zeroBound blanks matching cells, and formatPower formats both sizes and
        ' probabilities.
        GroupSeqReportWriters.ComputeStageTable(p0, looks, lookIndex, stageTotal, resultA, resultB, statH1a, statH1b, tableH1, zeroBound, formatPower, formatBound, formatPower)
    End Sub

    ''' <summary>Writes the rows of the stage table of one pass.</summary>
    Private Sub htg(ByVal p0 As Integer, ByRef lookIndex As Integer, ByRef stageTotal As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef resultRow As Integer, ByRef resultA As Double, ByRef resultB As Double, ByRef statH1a As Double, ByRef statH1b As Double, ByRef simulationCount As Integer, ByRef seedValue As Double, ByRef useSeed As Boolean, ByRef panel As PASS_2025.PanelFrm, ByRef gsMean As BoundaryCalculator.GSMeanType, ByRef sizeMode As Integer, ByRef zeroBound As Double, ByRef iterationLimit As Integer, ByRef formatPower As String, ByRef formatProb As String, ByRef formatBound As String, ByRef formatDelta As String, ByRef tableH1 As Object(,), ByRef countsH1 As Integer(), ByRef valuesH1a As Double(), ByRef valuesH1b As Double(), ByRef rulers As PassStructures.RulerType(), ByRef header As PassStructures.HeType)
        ' stageTotal caps the rows written; below 1, every row of tableH1 is written. Each row is
        ' cut after its last non-Nothing cell, so the empty extra columns ComputeStageTable
        ' reserves are dropped.
        GroupSeqReportWriters.WriteStageTableRows(tableH1, stageTotal, header)
    End Sub

    ''' <summary>Writes the design result row (target, sample sizes, both results, level, stages).</summary>
    Private Sub hsw(ByRef resultIndex As Integer, ByRef timeOption As Integer, ByRef solveFor As Integer, ByRef targetPower As Double, ByRef n1 As Double, ByRef n2 As Double, ByRef firstResult As Double, ByRef secondResult As Double, ByRef lookIndex As Integer, ByRef resultRow As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef testAlpha As Double, ByRef boundaryMode As Integer, ByRef accrualTime As Double, ByRef hazardMode As Integer, ByRef medianTime As Double, ByRef hazard As Double, ByRef totalTime As Double, ByRef dropoutHazard1 As Double, ByRef dropoutHazard2 As Double, ByRef formatStage As String, ByRef formatInfo As String, ByRef rulers As PassStructures.RulerType(), ByRef panelValues As PassStructures.PanelObjType(), ByRef header As PassStructures.HeType)
        ' formatStage formats the target, both results and testAlpha, and formatInfo formats n1,
        ' n2 and their sum. For example, 40 and 60 give a total cell of 100. The stage count is
        ' read from looks(0), whatever lookIndex is.
        GroupSeqReportWriters.WriteDesignResults(looks, targetPower, n1, n2, firstResult, secondResult, testAlpha, formatStage, formatInfo, header)
    End Sub

    ''' <summary>Writes the per-stage boundary table.</summary>
    Private Sub hsx(ByRef lookIndex As Integer, ByRef resultRow As Integer, ByRef stageTotal As Integer, ByRef lookTimes As Double(), ByRef looks As BoundaryCalculator.LookType(), ByRef rulers As PassStructures.RulerType(), ByRef zeroBound As Double, ByRef formatInfo As String, ByRef formatBound As String, ByRef formatProb As String, ByRef formatPower As String, ByRef formatCount As String, ByRef reportCells As Object(), ByRef header As PassStructures.HeType)
        ' Kind 0 writes sample sizes and the four z bounds. The level is passed as 0 because only
        ' kind 2 writes a footer. Any bound equal to zeroBound, or beyond its array, shows as an
        ' empty cell.
        GroupSeqReportWriters.WriteLookTable(0, looks, lookIndex, stageTotal, zeroBound, 0, formatInfo, formatBound, formatProb, header)
    End Sub

    ''' <summary>Writes the per-stage spending table.</summary>
    Private Sub hsy(ByRef lookIndex As Integer, ByRef resultRow As Integer, ByRef stageTotal As Integer, ByRef lookTimes As Double(), ByRef looks As BoundaryCalculator.LookType(), ByRef rulers As PassStructures.RulerType(), ByRef zeroBound As Double, ByRef formatInfo As String, ByRef formatBound As String, ByRef formatProb As String, ByRef formatPower As String, ByRef formatCount As String, ByRef formatMean As String, ByRef formatAlpha As String, ByRef reportCells As Object(), ByRef header As PassStructures.HeType)
        ' Kind 1 formats the information time, both nominal levels and the efficacy alpha and
        ' futility beta spending with formatProb; no footer is written, so the level argument goes
        ' unused.
        GroupSeqReportWriters.WriteLookTable(1, looks, lookIndex, stageTotal, zeroBound, 0, formatInfo, formatBound, formatProb, header)
    End Sub

    ''' <summary>Writes the per-stage power-side table (effective bounds, power spend, conditional power).</summary>
    Private Sub hsz(ByRef lookIndex As Integer, ByRef resultRow As Integer, ByRef stageTotal As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rulers As PassStructures.RulerType(), ByRef zeroBound As Double, ByRef formatInfo As String, ByRef formatCount As String, ByRef formatBound As String, ByRef formatProb As String, ByRef formatPower As String, ByRef reportCells As Object(), ByRef testAlpha As Double, ByRef formatStage As String, ByRef formatDelta As String, ByRef formatSigma As String, ByRef header As PassStructures.HeType)
        ' Kind 2 prints testAlpha in the footer. When looks has no Del(1), the effective bounds
        ' and power spend stay blank while the conditional power (CPwr) is still read.
        GroupSeqReportWriters.WriteLookTable(2, looks, lookIndex, stageTotal, zeroBound, testAlpha, formatInfo, formatBound, formatProb, header)
    End Sub

    ''' <summary>Builds the boundary plots picked on the panel.</summary>
    Private Sub hti(ByRef lookIndex As Integer, ByRef groupSeq As BoundaryCalculator.GroupSequentialType, ByRef subjects As BoundaryCalculator.GSSubjectType(), ByRef looks As BoundaryCalculator.LookType(), ByRef zeroBound As Double, ByRef panel As PASS_2025.PanelFrm, ByRef panelValues As PassStructures.PanelObjType(), ByRef subjectCounts As Integer())
        ' subjectCounts serves as the plot flags: each stage drawn sets its element to 1 when in
        ' range. SetLineDirections is handed over as the delegate that sets line flags before each
        ' plot is prepared. Bounds equal to zeroBound are left out of the points. File names land
        ' in groupSeq.WmfName1 from index 1.
        GroupSeqReportWriters.BuildBoundaryPlots(groupSeq, looks, lookIndex, zeroBound, panelValues, subjectCounts, AddressOf SetLineDirections)
    End Sub

    ''' <summary>Writes one alpha-spending section (first argument picks the set).</summary>
    Private Sub htb(ByRef boundType As Integer, ByRef lookIndex As Integer, ByRef stageTotal As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef resultRow As Integer, ByRef boundaryMode As Integer, ByRef testAlpha As Double, ByRef formatStage As String, ByRef formatInfo As String, ByRef formatPower As String, ByRef formatAlpha As String, ByRef formatBeta As String, ByRef reportCells As Object(), ByRef rulers As PassStructures.RulerType(), ByRef header As PassStructures.HeType)
        ' False selects the alpha sets: boundType 0 or 1 the efficacy set on the high bound, 2 the
        ' harm set on the low bound, any other the futility-harm set. formatInfo formats the z
        ' bounds; formatPower formats time and spending. testAlpha appears in the footer.
        GroupSeqReportWriters.WriteSpendingSection(boundType, False, looks, lookIndex, stageTotal, testAlpha, formatInfo, formatPower, header)
    End Sub

    ''' <summary>Writes one beta-spending section (first argument picks the set).</summary>
    Private Sub htd(ByRef boundType As Integer, ByRef lookIndex As Integer, ByRef stageTotal As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef resultRow As Integer, ByRef boundaryMode As Integer, ByRef testBeta As Double, ByRef formatStage As String, ByRef formatInfo As String, ByRef formatPower As String, ByRef formatAlpha As String, ByRef formatBeta As String, ByRef reportCells As Object(), ByRef rulers As PassStructures.RulerType(), ByRef header As PassStructures.HeType)
        ' True selects the beta sets: boundType 0 or 1 the futility set read from the low bound,
        ' any other the futility-harm set from the high bound. testBeta is written as the footer
        ' level.
        GroupSeqReportWriters.WriteSpendingSection(boundType, True, looks, lookIndex, stageTotal, testBeta, formatInfo, formatPower, header)
    End Sub

End Module
