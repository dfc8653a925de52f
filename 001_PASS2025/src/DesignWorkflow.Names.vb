Option Explicit On

''' <summary>
''' The report writers DesignWorkflow calls under these names; each forwards to GroupSeqReportWriters.
''' </summary>
Partial Module DesignWorkflow

    ''' <summary>Fills the stage table of one design pass (first argument: 1 alternative, 0 null) and returns its totals.</summary>
    Private Sub CalculateBoundaryTable(ByVal p0 As Integer, ByRef lookIndex As Integer, ByRef stageCount As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rowCount As Integer, ByRef resultLow As Double, ByRef resultHigh As Double, ByRef altStat1 As Double, ByRef altStat2 As Double, ByRef simulationCount As Integer, ByRef panel As PASS_2025.PanelFrm, ByRef meanInfo As BoundaryCalculator.GSMeanType, ByRef powerSelector As Integer, ByRef infinityValue As Double, ByRef boundaryMode As Integer, ByRef meanFormat As String, ByRef boundFormat As String, ByRef probabilityFormat As String, ByRef infoFormat As String, ByRef altTable As Object(,), ByRef rulers As PassStructures.RulerType(), ByRef header As PassStructures.HeType)
        ' The writer's order is: pass selector, looks, lookIndex, stageCount, the low and high
        ' results, and the two alternative statistics. After those come altTable and
        ' infinityValue, then the info, bound and probability formats.
        GroupSeqReportWriters.ComputeStageTable(p0, looks, lookIndex, stageCount, resultLow, resultHigh, altStat1, altStat2, altTable, infinityValue, infoFormat, boundFormat, probabilityFormat)
    End Sub

    ''' <summary>Writes the design result row (target, sample sizes, both results, level, stages).</summary>
    Private Sub StoreDesignResults(ByRef resultIndex As Integer, ByRef resultRow As Integer, ByRef solveFor As Integer, ByRef targetValue As Double, ByRef n1 As Double, ByRef n2 As Double, ByRef power As Double, ByRef achievedAlpha As Double, ByRef lookIndex As Integer, ByVal p9 As Integer, ByRef rowCount As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef testAlpha As Double, ByRef boundaryMode As Integer, ByRef alphaFormat As String, ByRef valueFormat As String, ByRef rulers As PassStructures.RulerType(), ByRef panelObjects As PassStructures.PanelObjType(), ByRef header As PassStructures.HeType)
        ' The results reach the writer as power and then achievedAlpha. They come after
        ' targetValue and both sample sizes and before testAlpha. p9 is declared ByVal, so the
        ' caller may pass a literal there, unlike the ByRef parameters around it.
        GroupSeqReportWriters.WriteDesignResults(looks, targetValue, n1, n2, power, achievedAlpha, testAlpha, alphaFormat, alphaFormat, header)
    End Sub

    ''' <summary>Writes the per-stage boundary table.</summary>
    Private Sub WriteNumericResults(ByRef lookIndex As Integer, ByRef rowCount As Integer, ByRef stageCount As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rulers As PassStructures.RulerType(), ByRef infinityValue As Double, ByRef boundaryMode As Integer, ByRef valueFormat As String, ByRef probabilityFormat As String, ByRef boundFormat As String, ByRef meanFormat As String, ByRef coordinateList As Object(), ByRef header As PassStructures.HeType)
        ' Selector 0 gives the boundary table. The alpha slot is 0 because only
        ' WriteConditionalPower passes testAlpha, and infinityValue fills the writer's bound-limit
        ' place.
        GroupSeqReportWriters.WriteLookTable(0, looks, lookIndex, stageCount, infinityValue, 0, valueFormat, boundFormat, probabilityFormat, header)
    End Sub

    ''' <summary>Writes the per-stage spending table.</summary>
    Private Sub WriteBoundaryDetails(ByRef lookIndex As Integer, ByRef rowCount As Integer, ByRef stageCount As Integer, ByRef boundaryMode As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rulers As PassStructures.RulerType(), ByRef infinityValue As Double, ByRef valueFormat As String, ByRef probabilityFormat As String, ByRef boundFormat As String, ByRef meanFormat As String, ByRef sampleFormat As String, ByRef powerFormat As String, ByRef coordinateList As Object(), ByRef header As PassStructures.HeType)
        ' This uses selector 1, the same selector WriteSpendingDetails uses, so both routines
        ' produce the spending table. The difference is that this one passes sampleFormat into the
        ' writer's first format slot, where WriteSpendingDetails passes valueFormat.
        GroupSeqReportWriters.WriteLookTable(1, looks, lookIndex, stageCount, infinityValue, 0, sampleFormat, boundFormat, probabilityFormat, header)
    End Sub

    ''' <summary>Writes the per-stage spending table.</summary>
    Private Sub WriteSpendingDetails(ByRef lookIndex As Integer, ByRef rowCount As Integer, ByRef stageCount As Integer, ByRef boundaryMode As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rulers As PassStructures.RulerType(), ByRef infinityValue As Double, ByRef valueFormat As String, ByRef probabilityFormat As String, ByRef boundFormat As String, ByRef meanFormat As String, ByRef coordinateList As Object(), ByRef header As PassStructures.HeType)
        ' Selector 1 again yields the spending table. valueFormat, boundFormat and
        ' probabilityFormat fill the writer's three format places, and 0 goes in the alpha slot.
        GroupSeqReportWriters.WriteLookTable(1, looks, lookIndex, stageCount, infinityValue, 0, valueFormat, boundFormat, probabilityFormat, header)
    End Sub

    ''' <summary>Writes the per-stage power-side table (effective bounds, power spend, conditional power).</summary>
    Private Sub WriteConditionalPower(ByRef lookIndex As Integer, ByRef rowCount As Integer, ByRef stageCount As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rulers As PassStructures.RulerType(), ByRef infinityValue As Double, ByRef valueFormat As String, ByRef probabilityFormat As String, ByRef boundFormat As String, ByRef meanFormat As String, ByRef coordinateList As Object(), ByRef testAlpha As Double, ByRef alphaFormat As String, ByRef infoFormat As String, ByRef deltaFormat As String, ByRef conditionalFormat As String, ByRef header As PassStructures.HeType)
        ' Selector 2 asks for the power-side table. It is the only WriteLookTable call in this
        ' file that passes the real testAlpha, and its first format is infoFormat rather than
        ' valueFormat.
        GroupSeqReportWriters.WriteLookTable(2, looks, lookIndex, stageCount, infinityValue, testAlpha, infoFormat, boundFormat, probabilityFormat, header)
    End Sub

    ''' <summary>Builds the boundary plots picked on the panel.</summary>
    Private Sub BuildPlotData(ByRef lookIndex As Integer, ByRef sequential As BoundaryCalculator.GroupSequentialType, ByRef subjects As BoundaryCalculator.GSSubjectType(), ByRef looks As BoundaryCalculator.LookType(), ByRef infinityValue As Double, ByRef boundaryMode As Integer, ByRef panel As PASS_2025.PanelFrm, ByRef panelObjects As PassStructures.PanelObjType(), ByRef plotStages As Integer())
        ' panelObjects and plotStages pick which plots are built. AddressOf SetLineDirections
        ' passes this module's routine as a delegate, so the builder can call back into it for the
        ' direction of the plotted lines.
        GroupSeqReportWriters.BuildBoundaryPlots(sequential, looks, lookIndex, infinityValue, panelObjects, plotStages, AddressOf SetLineDirections)
    End Sub

    ''' <summary>Writes one alpha-spending section (first argument picks the set).</summary>
    Private Sub WriteStageReport(ByRef reportMode As Integer, ByRef lookIndex As Integer, ByRef stageCount As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rowCount As Integer, ByRef boundaryMode As Integer, ByRef alpha As Double, ByRef alphaFormat As String, ByRef valueFormat As String, ByRef meanFormat As String, ByRef powerFormat As String, ByRef stageFormat As String, ByRef coordinateList As Object(), ByRef rulers As PassStructures.RulerType(), ByRef header As PassStructures.HeType)
        ' False marks the alpha side of WriteSpendingSection, and reportMode picks the set. The
        ' writer gets valueFormat before alphaFormat, which is the reverse of their order in this
        ' routine's list.
        GroupSeqReportWriters.WriteSpendingSection(reportMode, False, looks, lookIndex, stageCount, alpha, valueFormat, alphaFormat, header)
    End Sub

    ''' <summary>Writes one beta-spending section (first argument picks the set).</summary>
    Private Sub WriteStageBetaReport(ByRef reportMode As Integer, ByRef lookIndex As Integer, ByRef stageCount As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rowCount As Integer, ByRef boundaryMode As Integer, ByRef beta As Double, ByRef alphaFormat As String, ByRef valueFormat As String, ByRef meanFormat As String, ByRef powerFormat As String, ByRef stageFormat As String, ByRef coordinateList As Object(), ByRef rulers As PassStructures.RulerType(), ByRef header As PassStructures.HeType)
        ' This is the beta side of the same writer: True goes in the second place and beta
        ' supplies the level. lookIndex, stageCount and both formats sit in the same positions as
        ' in the alpha call.
        GroupSeqReportWriters.WriteSpendingSection(reportMode, True, looks, lookIndex, stageCount, beta, valueFormat, alphaFormat, header)
    End Sub

End Module
