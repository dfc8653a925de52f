Option Explicit On

''' <summary>
''' The report writers GroupSequentialReport2 calls under these names; each forwards to GroupSeqReportWriters.
''' </summary>
Partial Module GroupSequentialReport2

    ''' <summary>Fills the stage table of one design pass (first argument: 1 alternative, 0 null) and returns its totals.</summary>
    Private Sub SolveDesign(ByVal p0 As Integer, ByRef lookIndex As Integer, ByRef numStages As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rowCounter As Integer, ByRef lowerValue As Double, ByRef upperValue As Double, ByRef firstLowerAux As Double, ByRef firstUpperAux As Double, ByRef pointCount As Integer, ByRef panel As PASS_2025.PanelFrm, ByRef gsMeans As BoundaryCalculator.GSMeanType, ByRef resultSelector As Integer, ByRef missingValue As Double, ByRef format5 As String, ByRef format4 As String, ByRef format3 As String, ByRef format8 As String, ByRef firstTable As Object(,), ByRef rulers As PassStructures.RulerType(), ByRef report As PassStructures.HeType)
        ' p0 is ByVal, so a literal pass selector can be passed. lowerValue and upperValue fill
        ' the fifth and sixth slots, followed by firstLowerAux, firstUpperAux, firstTable and
        ' missingValue. format5 fills both the first and third format slots, with format4 between
        ' them.
        GroupSeqReportWriters.ComputeStageTable(p0, looks, lookIndex, numStages, lowerValue, upperValue, firstLowerAux, firstUpperAux, firstTable, missingValue, format5, format4, format5)
    End Sub

    ''' <summary>Writes the design result row (target, sample sizes, both results, level, stages).</summary>
    Private Sub ComputeFinalResults(ByRef reportIndex As Integer, ByRef resultColumn As Integer, ByRef solveFor As Integer, ByRef targetValue As Double, ByRef n1 As Double, ByRef n2 As Double, ByRef firstResult As Double, ByRef secondResult As Double, ByRef lookIndex As Integer, ByRef rowCounter As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef alphaValue As Double, ByRef optionFlag As Integer, ByRef format1 As String, ByRef format2 As String, ByRef rulers As PassStructures.RulerType(), ByRef panelObjects As PassStructures.PanelObjType(), ByRef report As PassStructures.HeType)
        ' firstResult and secondResult are the two results, and alphaValue is the level. format1
        ' fills both format slots, so both formatted parts of the row use the same format string.
        GroupSeqReportWriters.WriteDesignResults(looks, targetValue, n1, n2, firstResult, secondResult, alphaValue, format1, format1, report)
    End Sub

    ''' <summary>Writes the per-stage boundary table.</summary>
    Private Sub ReportBoundaries(ByRef lookIndex As Integer, ByRef rowCounter As Integer, ByRef numStages As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rulers As PassStructures.RulerType(), ByRef missingValue As Double, ByRef format2 As String, ByRef format3 As String, ByRef format4 As String, ByRef format5 As String, ByRef reportObjects As Object(), ByRef report As PassStructures.HeType)
        ' Selector 0 picks the boundary table and puts 0 in the level slot. The three formats are
        ' format2, format3 and format2.
        GroupSeqReportWriters.WriteLookTable(0, looks, lookIndex, numStages, missingValue, 0, format2, format3, format2, report)
    End Sub

    ''' <summary>Writes the per-stage spending table.</summary>
    Private Sub ReportSpending(ByRef lookIndex As Integer, ByRef rowCounter As Integer, ByRef numStages As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rulers As PassStructures.RulerType(), ByRef missingValue As Double, ByRef format2 As String, ByRef format3 As String, ByRef format4 As String, ByRef format5 As String, ByRef format6 As String, ByRef format7 As String, ByRef reportObjects As Object(), ByRef report As PassStructures.HeType)
        ' This is the same call as ReportBoundaries except for selector 1, which picks the
        ' spending table.
        GroupSeqReportWriters.WriteLookTable(1, looks, lookIndex, numStages, missingValue, 0, format2, format3, format2, report)
    End Sub

    ''' <summary>Writes the per-stage power-side table (effective bounds, power spend, conditional power).</summary>
    Private Sub ReportInformation(ByRef lookIndex As Integer, ByRef rowCounter As Integer, ByRef numStages As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rulers As PassStructures.RulerType(), ByRef missingValue As Double, ByRef format2 As String, ByRef format3 As String, ByRef format4 As String, ByRef format5 As String, ByRef reportObjects As Object(), ByRef alphaValue As Double, ByRef format1 As String, ByRef format8 As String, ByRef format9 As String, ByRef report As PassStructures.HeType)
        ' Selector 2 puts alphaValue in the level slot that selectors 0 and 1 leave at 0. The
        ' format strings stay format2, format3 and format2.
        GroupSeqReportWriters.WriteLookTable(2, looks, lookIndex, numStages, missingValue, alphaValue, format2, format3, format2, report)
    End Sub

    ''' <summary>Builds the boundary plots picked on the panel.</summary>
    Private Sub BuildSubjectPlots(ByRef lookIndex As Integer, ByRef gsInfo As BoundaryCalculator.GroupSequentialType, ByRef subjects As BoundaryCalculator.GSSubjectType(), ByRef looks As BoundaryCalculator.LookType(), ByRef missingValue As Double, ByRef panel As PASS_2025.PanelFrm, ByRef panelObjects As PassStructures.PanelObjType(), ByRef subjectFlags As Integer())
        ' SetLineDirections is passed as a delegate, so the shared builder calls back into this
        ' module. gsInfo is the design, followed by looks, lookIndex and missingValue.
        GroupSeqReportWriters.BuildBoundaryPlots(gsInfo, looks, lookIndex, missingValue, panelObjects, subjectFlags, AddressOf SetLineDirections)
    End Sub

    ''' <summary>Writes one alpha-spending section (first argument picks the set).</summary>
    Private Sub PlotBoundaries1(ByRef plotType As Integer, ByRef lookIndex As Integer, ByRef numStages As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rowCounter As Integer, ByRef optionFlag As Integer, ByRef level As Double, ByRef format1 As String, ByRef format2 As String, ByRef format3 As String, ByRef format4 As String, ByRef format5 As String, ByRef reportObjects As Object(), ByRef rulers As PassStructures.RulerType(), ByRef report As PassStructures.HeType)
        ' Despite the name, this writes an alpha-spending section: False picks the alpha side, and
        ' plotType passes through as the set selector. format2 goes in the slot
        ' GroupSequentialDesigner3 fills with boundFormat, and format1 in its alphaFormat slot.
        GroupSeqReportWriters.WriteSpendingSection(plotType, False, looks, lookIndex, numStages, level, format2, format1, report)
    End Sub

    ''' <summary>Writes one beta-spending section (first argument picks the set).</summary>
    Private Sub PlotBoundaries2(ByRef plotType As Integer, ByRef lookIndex As Integer, ByRef numStages As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rowCounter As Integer, ByRef optionFlag As Integer, ByRef level As Double, ByRef format1 As String, ByRef format2 As String, ByRef format3 As String, ByRef format4 As String, ByRef format5 As String, ByRef reportObjects As Object(), ByRef rulers As PassStructures.RulerType(), ByRef report As PassStructures.HeType)
        ' This is the beta counterpart: True instead of False, with every other argument the same.
        ' level therefore carries whatever value the caller stored for the beta section.
        GroupSeqReportWriters.WriteSpendingSection(plotType, True, looks, lookIndex, numStages, level, format2, format1, report)
    End Sub

End Module
