Option Explicit On

''' <summary>
''' The report writers GroupSequentialReport4 calls under these names; each forwards to GroupSeqReportWriters.
''' </summary>
Partial Module GroupSequentialReport4

    ''' <summary>Fills the stage table of one design pass (first argument: 1 alternative, 0 null) and returns its totals.</summary>
    Private Sub knh(ByVal p0 As Integer, ByRef scenario As Integer, ByRef stageCount As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef startRow As Integer, ByRef result1 As Double, ByRef result2 As Double, ByRef summary1 As Double, ByRef summary2 As Double, ByRef iterationCount As Integer, ByRef panelForm As PASS_2025.PanelFrm, ByRef meanSettings As BoundaryCalculator.GSMeanType, ByRef resultChoice As Integer, ByRef boundLimit As Double, ByRef alphaFormat As String, ByRef probabilityFormat As String, ByRef boundFormat As String, ByRef meanFormat As String, ByRef tableRows1 As Object(,), ByRef rulers As PassStructures.RulerType(), ByRef header As PassStructures.HeType)
        ' The caller's scenario goes into ComputeStageTable's look-index slot, and stageCount into
        ' the stage-count slot. result1 and result2 take the two result slots, followed by
        ' summary1, summary2, tableRows1 and boundLimit. alphaFormat fills the first and third
        ' format slots, with boundFormat between them. p0 is ByVal, so a literal pass selector can
        ' be passed.
        GroupSeqReportWriters.ComputeStageTable(p0, looks, scenario, stageCount, result1, result2, summary1, summary2, tableRows1, boundLimit, alphaFormat, boundFormat, alphaFormat)
    End Sub

    ''' <summary>Writes the design result row (target, sample sizes, both results, level, stages).</summary>
    Private Sub kmz(ByRef resultRow As Integer, ByRef resultIndex As Integer, ByRef calcMode As Integer, ByRef targetValue As Double, ByRef sampleSize1 As Double, ByRef sampleSize2 As Double, ByRef firstResult As Double, ByRef secondResult As Double, ByRef scenario As Integer, ByRef startRow As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef testAlpha As Double, ByRef boundaryScale As Integer, ByRef powerFormat As String, ByRef sampleFormat As String, ByRef rulers As PassStructures.RulerType(), ByRef panel As PassStructures.PanelObjType(), ByRef header As PassStructures.HeType)
        ' sampleSize1 and sampleSize2 go to the two sample-size slots, and firstResult and
        ' secondResult to the two result slots. powerFormat and sampleFormat take the format
        ' slots, where GroupSequentialDesigner3 passes alphaFormat and sampleFormat.
        GroupSeqReportWriters.WriteDesignResults(looks, targetValue, sampleSize1, sampleSize2, firstResult, secondResult, testAlpha, powerFormat, sampleFormat, header)
    End Sub

    ''' <summary>Writes the per-stage boundary table.</summary>
    Private Sub kna(ByRef scenario As Integer, ByRef startRow As Integer, ByRef stageCount As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rulers As PassStructures.RulerType(), ByRef boundLimit As Double, ByRef sampleFormat As String, ByRef boundFormat As String, ByRef probabilityFormat As String, ByRef alphaFormat As String, ByRef reportValues As Object(), ByRef header As PassStructures.HeType)
        ' Selector 0 picks the boundary table, and scenario again serves as the look index. The
        ' three formats are sampleFormat, boundFormat and probabilityFormat.
        GroupSeqReportWriters.WriteLookTable(0, looks, scenario, stageCount, boundLimit, 0, sampleFormat, boundFormat, probabilityFormat, header)
    End Sub

    ''' <summary>Writes the per-stage spending table.</summary>
    Private Sub knb(ByRef scenario As Integer, ByRef startRow As Integer, ByRef stageCount As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rulers As PassStructures.RulerType(), ByRef boundLimit As Double, ByRef sampleFormat As String, ByRef boundFormat As String, ByRef probabilityFormat As String, ByRef alphaFormat As String, ByRef sizeFormat As String, ByRef timeFormat As String, ByRef reportValues As Object(), ByRef header As PassStructures.HeType)
        ' Selector 1 picks the spending table. Every other argument matches kna, so the two tables
        ' differ only in the table chosen.
        GroupSeqReportWriters.WriteLookTable(1, looks, scenario, stageCount, boundLimit, 0, sampleFormat, boundFormat, probabilityFormat, header)
    End Sub

    ''' <summary>Writes the per-stage power-side table (effective bounds, power spend, conditional power).</summary>
    Private Sub knc(ByRef scenario As Integer, ByRef startRow As Integer, ByRef stageCount As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rulers As PassStructures.RulerType(), ByRef boundLimit As Double, ByRef sampleFormat As String, ByRef boundFormat As String, ByRef probabilityFormat As String, ByRef alphaFormat As String, ByRef reportValues As Object(), ByRef testAlpha As Double, ByRef powerFormat As String, ByRef meanFormat As String, ByRef infoFormat As String, ByRef header As PassStructures.HeType)
        ' Selector 2 is the only one of the three calls that puts testAlpha into the level slot;
        ' the others pass 0.
        GroupSeqReportWriters.WriteLookTable(2, looks, scenario, stageCount, boundLimit, testAlpha, sampleFormat, boundFormat, probabilityFormat, header)
    End Sub

    ''' <summary>Builds the boundary plots picked on the panel.</summary>
    Private Sub knk(ByRef scenario As Integer, ByRef design As BoundaryCalculator.GroupSequentialType, ByRef subjects As BoundaryCalculator.GSSubjectType(), ByRef looks As BoundaryCalculator.LookType(), ByRef boundLimit As Double, ByRef panelForm As PASS_2025.PanelFrm, ByRef panel As PassStructures.PanelObjType(), ByRef plotSelections As Integer())
        ' scenario is also the look index for the plots. SetLineDirections is passed by AddressOf
        ' as this module's callback.
        GroupSeqReportWriters.BuildBoundaryPlots(design, looks, scenario, boundLimit, panel, plotSelections, AddressOf SetLineDirections)
    End Sub

    ''' <summary>Writes one alpha-spending section (first argument picks the set).</summary>
    Private Sub kne(ByRef boundaryKind As Integer, ByRef scenario As Integer, ByRef stageCount As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef startRow As Integer, ByRef boundaryScale As Integer, ByRef testAlpha As Double, ByRef format1 As String, ByRef format2 As String, ByRef format3 As String, ByRef format4 As String, ByRef format5 As String, ByRef reportValues As Object(), ByRef rulers As PassStructures.RulerType(), ByRef header As PassStructures.HeType)
        ' False selects the alpha side, boundaryKind is the set selector and testAlpha is the
        ' level. format2 comes before format1, the same order in which GroupSequentialDesigner3
        ' passes boundFormat and alphaFormat.
        GroupSeqReportWriters.WriteSpendingSection(boundaryKind, False, looks, scenario, stageCount, testAlpha, format2, format1, header)
    End Sub

    ''' <summary>Writes one beta-spending section (first argument picks the set).</summary>
    Private Sub kng(ByRef boundaryKind As Integer, ByRef scenario As Integer, ByRef stageCount As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef startRow As Integer, ByRef boundaryScale As Integer, ByRef testBeta As Double, ByRef format1 As String, ByRef format2 As String, ByRef format3 As String, ByRef format4 As String, ByRef format5 As String, ByRef reportValues As Object(), ByRef rulers As PassStructures.RulerType(), ByRef header As PassStructures.HeType)
        ' True selects the beta side, and testBeta is the level. Otherwise this is the same call
        ' as kne, so any change to the argument order must be made in both.
        GroupSeqReportWriters.WriteSpendingSection(boundaryKind, True, looks, scenario, stageCount, testBeta, format2, format1, header)
    End Sub

End Module
