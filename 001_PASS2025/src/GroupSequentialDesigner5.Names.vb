Option Explicit On

''' <summary>
''' The report writers GroupSequentialDesigner5 calls under these names; each forwards to GroupSeqReportWriters.
''' </summary>
Partial Module GroupSequentialDesigner5

    ''' <summary>Fills the stage table of one design pass (first argument: 1 alternative, 0 null) and returns its totals.</summary>
    Private Sub jcp(ByVal p0 As Integer, ByRef lookIndex As Integer, ByRef numStages As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rowCounter As Integer, ByRef resultUpper As Double, ByRef resultLower As Double, ByRef powerDetail1 As Double, ByRef powerDetail2 As Double, ByRef pointCount As Integer, ByRef panelForm As PASS_2025.PanelFrm, ByRef meanInfo As BoundaryCalculator.GSMeanType, ByRef outputSide As Integer, ByRef boundInfinity As Double, ByRef boundSign As Integer, ByRef formatBoundary As String, ByRef formatAlpha As String, ByRef formatSampleSize As String, ByRef formatSigma As String, ByRef powerTable As Object(,), ByRef rulers As PassStructures.RulerType(), ByRef heading As PassStructures.HeType)
        ' p0 is ByVal, so a literal pass selector can be passed. resultLower goes into the fifth
        ' slot and resultUpper into the sixth, the same places GroupSequentialReport2 puts
        ' lowerValue and upperValue. powerDetail1, powerDetail2 and powerTable follow, and
        ' boundInfinity takes the missing-value slot. The three format slots get formatSampleSize,
        ' formatBoundary and formatAlpha, in that order. The ByRef results carry values back only
        ' if the callee writes them by reference.
        GroupSeqReportWriters.ComputeStageTable(p0, looks, lookIndex, numStages, resultLower, resultUpper, powerDetail1, powerDetail2, powerTable, boundInfinity, formatSampleSize, formatBoundary, formatAlpha)
    End Sub

    ''' <summary>Writes the design result row (target, sample sizes, both results, level, stages).</summary>
    Private Sub jcf(ByRef status As Integer, ByRef calcPoint As Integer, ByRef searchMode As Integer, ByRef targetValue As Double, ByRef n1 As Double, ByRef n2 As Double, ByRef power As Double, ByRef achievedAlpha As Double, ByRef lookIndex As Integer, ByVal p9 As Integer, ByRef rowCounter As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef testAlpha As Double, ByRef boundSign As Integer, ByRef formatMargin As String, ByRef formatPower As String, ByRef rulers As PassStructures.RulerType(), ByRef panel As PassStructures.PanelObjType(), ByRef heading As PassStructures.HeType)
        ' power and achievedAlpha fill the two result slots, in that order, and testAlpha is the
        ' level. formatPower and formatMargin take the two format slots, where
        ' GroupSequentialDesigner3 passes alphaFormat and sampleFormat. p9 is the only ByVal
        ' parameter, so the caller may pass a literal for it.
        GroupSeqReportWriters.WriteDesignResults(looks, targetValue, n1, n2, power, achievedAlpha, testAlpha, formatPower, formatMargin, heading)
    End Sub

    ''' <summary>Writes the per-stage boundary table.</summary>
    Private Sub jcg(ByRef lookIndex As Integer, ByRef rowCounter As Integer, ByRef numStages As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rulers As PassStructures.RulerType(), ByRef boundInfinity As Double, ByRef boundSign As Integer, ByRef formatPower As String, ByRef formatSampleSize As String, ByRef formatAlpha As String, ByRef formatBoundary As String, ByRef rowData As Object(), ByRef heading As PassStructures.HeType)
        ' Selector 0 picks the boundary table and puts 0 in the level slot. formatSampleSize fills
        ' the first two format slots, where GroupSequentialDesigner3 passes sampleFormat and
        ' zFormat. formatPower fills the last slot.
        GroupSeqReportWriters.WriteLookTable(0, looks, lookIndex, numStages, boundInfinity, 0, formatSampleSize, formatSampleSize, formatPower, heading)
    End Sub

    ''' <summary>Writes the per-stage spending table.</summary>
    Private Sub jci(ByRef lookIndex As Integer, ByRef rowCounter As Integer, ByRef numStages As Integer, ByRef boundSign As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rulers As PassStructures.RulerType(), ByRef boundInfinity As Double, ByRef formatPower As String, ByRef formatSampleSize As String, ByRef formatAlpha As String, ByRef formatBoundary As String, ByRef rowData As Object(), ByRef heading As PassStructures.HeType)
        ' Selector 1 picks the spending table. Every other argument matches jcg, so the two tables
        ' share their formats and differ only in the table chosen.
        GroupSeqReportWriters.WriteLookTable(1, looks, lookIndex, numStages, boundInfinity, 0, formatSampleSize, formatSampleSize, formatPower, heading)
    End Sub

    ''' <summary>Writes the per-stage spending table.</summary>
    Private Sub jcj(ByRef lookIndex As Integer, ByRef rowCounter As Integer, ByRef numStages As Integer, ByRef boundSign As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rulers As PassStructures.RulerType(), ByRef boundInfinity As Double, ByRef formatPower As String, ByRef formatSampleSize As String, ByRef formatAlpha As String, ByRef formatBoundary As String, ByRef formatMean As String, ByRef formatDelta As String, ByRef rowData As Object(), ByRef heading As PassStructures.HeType)
        ' jcj makes exactly the call that jci makes, with selector 1 and the same formats. Given
        ' the same looks and stage range, both write the same table.
        GroupSeqReportWriters.WriteLookTable(1, looks, lookIndex, numStages, boundInfinity, 0, formatSampleSize, formatSampleSize, formatPower, heading)
    End Sub

    ''' <summary>Writes the per-stage power-side table (effective bounds, power spend, conditional power).</summary>
    Private Sub jck(ByRef lookIndex As Integer, ByRef rowCounter As Integer, ByRef numStages As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rulers As PassStructures.RulerType(), ByRef boundInfinity As Double, ByRef formatPower As String, ByRef formatSampleSize As String, ByRef formatAlpha As String, ByRef formatBoundary As String, ByRef rowData As Object(), ByRef testAlpha As Double, ByRef formatMargin As String, ByRef formatSigma As String, ByRef formatRatio As String, ByRef formatSpent As String, ByRef heading As PassStructures.HeType)
        ' Selector 2 is the only call here that passes testAlpha in the level slot instead of 0.
        ' Its three format strings are the same as for selectors 0 and 1.
        GroupSeqReportWriters.WriteLookTable(2, looks, lookIndex, numStages, boundInfinity, testAlpha, formatSampleSize, formatSampleSize, formatPower, heading)
    End Sub

    ''' <summary>Builds the boundary plots picked on the panel.</summary>
    Private Sub jcs(ByRef lookIndex As Integer, ByRef design As BoundaryCalculator.GroupSequentialType, ByRef subjects As BoundaryCalculator.GSSubjectType(), ByRef looks As BoundaryCalculator.LookType(), ByRef boundInfinity As Double, ByRef boundSign As Integer, ByRef panelForm As PASS_2025.PanelFrm, ByRef panel As PassStructures.PanelObjType(), ByRef plotFlags As Integer())
        ' AddressOf SetLineDirections passes this module's routine to the shared plot builder as a
        ' delegate. boundInfinity takes the missing-value slot, and panel and plotFlags follow it.
        GroupSeqReportWriters.BuildBoundaryPlots(design, looks, lookIndex, boundInfinity, panel, plotFlags, AddressOf SetLineDirections)
    End Sub

    ''' <summary>Writes one alpha-spending section (first argument picks the set).</summary>
    Private Sub jcm(ByRef reportKind As Integer, ByRef lookIndex As Integer, ByRef numStages As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rowCounter As Integer, ByRef boundSign As Integer, ByRef level As Double, ByRef formatMargin As String, ByRef formatPower As String, ByRef formatBoundary As String, ByRef formatDelta As String, ByRef formatNominal As String, ByRef rowData As Object(), ByRef rulers As PassStructures.RulerType(), ByRef heading As PassStructures.HeType)
        ' False selects the alpha side. reportKind passes through as the set selector, and level
        ' is the value written. formatBoundary comes before formatPower in the format slots.
        GroupSeqReportWriters.WriteSpendingSection(reportKind, False, looks, lookIndex, numStages, level, formatBoundary, formatPower, heading)
    End Sub

    ''' <summary>Writes one beta-spending section (first argument picks the set).</summary>
    Private Sub jco(ByRef reportKind As Integer, ByRef lookIndex As Integer, ByRef numStages As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rowCounter As Integer, ByRef boundSign As Integer, ByRef level As Double, ByRef formatMargin As String, ByRef formatPower As String, ByRef formatBoundary As String, ByRef formatDelta As String, ByRef formatNominal As String, ByRef rowData As Object(), ByRef rulers As PassStructures.RulerType(), ByRef heading As PassStructures.HeType)
        ' Only True sets this call apart from jcm. It passes the same level argument, so the
        ' caller decides whether level holds an alpha or a beta value.
        GroupSeqReportWriters.WriteSpendingSection(reportKind, True, looks, lookIndex, numStages, level, formatBoundary, formatPower, heading)
    End Sub

End Module
