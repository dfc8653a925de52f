Option Explicit On

''' <summary>
''' The report writers DesignSheetWriter calls under these names; each forwards to GroupSeqReportWriters.
''' </summary>
Partial Module DesignSheetWriter

    ''' <summary>Fills the stage table of one design pass (first argument: 1 alternative, 0 null) and returns its totals.</summary>
    Private Sub ComputeBoundaryTable(ByVal p0 As Integer, ByRef ScenarioIndex As Integer, ByRef StageCount As Integer, ByRef Looks As BoundaryCalculator.LookType(), ByRef ReportIndex As Integer, ByRef ResultA As Double, ByRef ResultB As Double, ByRef ExtraA As Double, ByRef ExtraB As Double, ByRef MaxIterations As Integer, ByRef PanelForm As PASS_2025.PanelFrm, ByRef MeanInfo As BoundaryCalculator.GSMeanType, ByRef OutputOption As Integer, ByRef BoundLimit As Double, ByRef BoundFormat As String, ByRef NominalFormat As String, ByRef SpentFormat As String, ByRef AlphaFormat As String, ByRef TableDesign As Object(,), ByRef Ruler As PassStructures.RulerType(), ByRef Hes As PassStructures.HeType)
        ' The writer takes the looks array ahead of the scenario index and stage count. It then
        ' takes the two results and the two extra totals, the design table, the bound limit and
        ' the format strings. p0 is passed on unchanged, and because it is declared ByVal the
        ' caller can pass a literal 0 or 1, unlike the ByRef parameters around it.
        GroupSeqReportWriters.ComputeStageTable(p0, Looks, ScenarioIndex, StageCount, ResultA, ResultB, ExtraA, ExtraB, TableDesign, BoundLimit, NominalFormat, BoundFormat, NominalFormat)
    End Sub

    ''' <summary>Writes the design result row (target, sample sizes, both results, level, stages).</summary>
    Private Sub WriteDesignSummary(ByRef SummaryCode As Integer, ByRef ResultCode As Integer, ByRef SolveMode As Integer, ByRef TargetValue As Double, ByRef N1 As Double, ByRef N2 As Double, ByRef DesignValue As Double, ByRef NullValue As Double, ByRef ScenarioIndex As Integer, ByRef ReportIndex As Integer, ByRef Looks As BoundaryCalculator.LookType(), ByRef TestAlpha As Double, ByRef TestType As Integer, ByRef SampleFormat As String, ByRef StageFormat As String, ByRef Ruler As PassStructures.RulerType(), ByRef Panel As PassStructures.PanelObjType(), ByRef Hes As PassStructures.HeType)
        ' In the writer's order the looks come first, then the target, both sample sizes, the
        ' design and null values and the test alpha. The format strings and the header record Hes
        ' follow last.
        GroupSeqReportWriters.WriteDesignResults(Looks, TargetValue, N1, N2, DesignValue, NullValue, TestAlpha, SampleFormat, SampleFormat, Hes)
    End Sub

    ''' <summary>Writes the per-stage boundary table.</summary>
    Private Sub WriteBoundaryReport(ByRef ScenarioIndex As Integer, ByRef ReportIndex As Integer, ByRef StageCount As Integer, ByRef Looks As BoundaryCalculator.LookType(), ByRef Ruler As PassStructures.RulerType(), ByRef BoundLimit As Double, ByRef StageFormat As String, ByRef SpentFormat As String, ByRef NominalFormat As String, ByRef BoundFormat As String, ByRef ReportValues As Object(), ByRef Hes As PassStructures.HeType)
        ' Selector 0 makes the shared WriteLookTable produce the boundary table. The alpha slot
        ' gets 0 because only the power-side call (selector 2) passes TestAlpha. The formats go
        ' nominal, bound and spent, the same order the spending and power-side calls use.
        GroupSeqReportWriters.WriteLookTable(0, Looks, ScenarioIndex, StageCount, BoundLimit, 0, NominalFormat, BoundFormat, SpentFormat, Hes)
    End Sub

    ''' <summary>Writes the per-stage spending table.</summary>
    Private Sub WriteSpendingReport(ByRef ScenarioIndex As Integer, ByRef ReportIndex As Integer, ByRef StageCount As Integer, ByRef Looks As BoundaryCalculator.LookType(), ByRef Ruler As PassStructures.RulerType(), ByRef BoundLimit As Double, ByRef StageFormat As String, ByRef SpentFormat As String, ByRef NominalFormat As String, ByRef BoundFormat As String, ByRef TimeFormat As String, ByRef InfoFormat As String, ByRef ReportValues As Object(), ByRef Hes As PassStructures.HeType)
        ' Selector 1 makes WriteLookTable produce the spending table. It uses the same looks,
        ' scenario index, stage count, bound limit and formats as the boundary table, so the two
        ' calls differ only in the selector.
        GroupSeqReportWriters.WriteLookTable(1, Looks, ScenarioIndex, StageCount, BoundLimit, 0, NominalFormat, BoundFormat, SpentFormat, Hes)
    End Sub

    ''' <summary>Writes the per-stage power-side table (effective bounds, power spend, conditional power).</summary>
    Private Sub WriteSampleReport(ByRef ScenarioIndex As Integer, ByRef ReportIndex As Integer, ByRef StageCount As Integer, ByRef Looks As BoundaryCalculator.LookType(), ByRef Ruler As PassStructures.RulerType(), ByRef BoundLimit As Double, ByRef StageFormat As String, ByRef SpentFormat As String, ByRef NominalFormat As String, ByRef BoundFormat As String, ByRef ReportValues As Object(), ByRef TestAlpha As Double, ByRef SampleFormat As String, ByRef AlphaFormat As String, ByRef PowerFormat As String, ByRef Hes As PassStructures.HeType)
        ' Selector 2 gives the power-side table. This is the only WriteLookTable call here that
        ' passes the real TestAlpha instead of 0, so the test level reaches that table alone.
        GroupSeqReportWriters.WriteLookTable(2, Looks, ScenarioIndex, StageCount, BoundLimit, TestAlpha, NominalFormat, BoundFormat, SpentFormat, Hes)
    End Sub

    ''' <summary>Builds the boundary plots picked on the panel.</summary>
    Private Sub BuildPlotSubjects(ByRef ScenarioIndex As Integer, ByRef GroupSeq As BoundaryCalculator.GroupSequentialType, ByRef Subjects As BoundaryCalculator.GSSubjectType(), ByRef Looks As BoundaryCalculator.LookType(), ByRef BoundLimit As Double, ByRef PanelForm As PASS_2025.PanelFrm, ByRef Panel As PassStructures.PanelObjType(), ByRef PlotStages As Integer())
        ' The panel objects and the plot-stage list decide which plots are built. AddressOf
        ' SetLineDirections hands this module's own SetLineDirections to the plot builder as a
        ' delegate, so the builder can call back into this module to set the line directions.
        GroupSeqReportWriters.BuildBoundaryPlots(GroupSeq, Looks, ScenarioIndex, BoundLimit, Panel, PlotStages, AddressOf SetLineDirections)
    End Sub

    ''' <summary>Writes one alpha-spending section (first argument picks the set).</summary>
    Private Sub WriteDetailSection(ByRef Side As Integer, ByRef ScenarioIndex As Integer, ByRef StageCount As Integer, ByRef Looks As BoundaryCalculator.LookType(), ByRef ReportIndex As Integer, ByRef TestType As Integer, ByRef TestAlpha As Double, ByRef SampleFormat As String, ByRef StageFormat As String, ByRef BoundFormat As String, ByRef InfoFormat As String, ByRef MeanFormat As String, ByRef ReportValues As Object(), ByRef Ruler As PassStructures.RulerType(), ByRef Hes As PassStructures.HeType)
        ' False marks the alpha side of WriteSpendingSection, and Side is passed first unchanged
        ' to pick the set. The writer then takes the looks, the scenario index, the stage count,
        ' the test alpha, the bound and sample formats and the header.
        GroupSeqReportWriters.WriteSpendingSection(Side, False, Looks, ScenarioIndex, StageCount, TestAlpha, BoundFormat, SampleFormat, Hes)
    End Sub

    ''' <summary>Writes one beta-spending section (first argument picks the set).</summary>
    Private Sub WriteBetaSection(ByRef Side As Integer, ByRef ScenarioIndex As Integer, ByRef StageCount As Integer, ByRef Looks As BoundaryCalculator.LookType(), ByRef ReportIndex As Integer, ByRef TestType As Integer, ByRef TestBeta As Double, ByRef SampleFormat As String, ByRef StageFormat As String, ByRef BoundFormat As String, ByRef InfoFormat As String, ByRef MeanFormat As String, ByRef ReportValues As Object(), ByRef Ruler As PassStructures.RulerType(), ByRef Hes As PassStructures.HeType)
        ' This mirrors the alpha section: the flag is True and TestBeta takes the place of
        ' TestAlpha. Every other argument stays in the same position, so both sections share one
        ' writer and one layout.
        GroupSeqReportWriters.WriteSpendingSection(Side, True, Looks, ScenarioIndex, StageCount, TestBeta, BoundFormat, SampleFormat, Hes)
    End Sub

End Module
