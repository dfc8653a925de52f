Option Explicit On

''' <summary>
''' The report writers GroupSeqDesigner2 calls under these names; each forwards to GroupSeqReportWriters.
''' </summary>
Partial Module GroupSeqDesigner2

    ''' <summary>Fills the stage table of one design pass (first argument: 1 alternative, 0 null) and returns its totals.</summary>
    Private Sub ComputePowerTable(ByVal p0 As Integer, ByRef lookIdx As Integer, ByRef numStages As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef finalLook As Integer, ByRef powerLower As Double, ByRef powerUpper As Double, ByRef expected1 As Double, ByRef expected2 As Double, ByRef numPoints As Integer, ByRef panel As PASS_2025.PanelFrm, ByRef meanSettings As BoundaryCalculator.GSMeanType, ByRef powerType As Integer, ByRef infiniteBound As Double, ByRef alphaFormat As String, ByRef powerFormat As String, ByRef probFormat As String, ByRef meanFormat As String, ByRef table1 As Object(,), ByRef rulers As PassStructures.RulerType(), ByRef header As PassStructures.HeType)
        ' The three format slots get alphaFormat, powerFormat and alphaFormat again, so probFormat
        ' and meanFormat have no effect on this table. finalLook, numPoints, panel, meanSettings,
        ' powerType, rulers and header are accepted but not forwarded. Only the named values,
        ' table1 and the two look counters reach ComputeStageTable.
        GroupSeqReportWriters.ComputeStageTable(p0, looks, lookIdx, numStages, powerLower, powerUpper, expected1, expected2, table1, infiniteBound, alphaFormat, powerFormat, alphaFormat)
    End Sub

    ''' <summary>Writes the design result row (target, sample sizes, both results, level, stages).</summary>
    Private Sub StoreResults(ByRef resultIndex As Integer, ByRef solveFor As Integer, ByRef searchMode As Integer, ByRef targetValue As Double, ByRef n1 As Double, ByRef n2 As Double, ByRef powerA As Double, ByRef powerB As Double, ByRef lookIdx As Integer, ByRef finalLook As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef testAlpha As Double, ByRef boundaryScale As Integer, ByRef sizeFormat As String, ByRef boundFormat As String, ByRef rulers As PassStructures.RulerType(), ByRef panels As PassStructures.PanelObjType(), ByRef header As PassStructures.HeType)
        ' sizeFormat fills both format slots, and boundFormat is unused. powerA and powerB go, in
        ' that order, to the two result slots. resultIndex, solveFor, searchMode, lookIdx,
        ' finalLook, boundaryScale, rulers and panels stay unused.
        GroupSeqReportWriters.WriteDesignResults(looks, targetValue, n1, n2, powerA, powerB, testAlpha, sizeFormat, sizeFormat, header)
    End Sub

    ''' <summary>Writes the per-stage boundary table.</summary>
    Private Sub ReportBoundaries(ByRef lookIdx As Integer, ByRef finalLook As Integer, ByRef numStages As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rulers As PassStructures.RulerType(), ByRef infiniteBound As Double, ByRef boundFormat As String, ByRef probFormat As String, ByRef powerFormat As String, ByRef alphaFormat As String, ByRef reportObjects As Object(), ByRef header As PassStructures.HeType)
        ' Selector 0 with level 0. boundFormat fills the first two format slots and probFormat the
        ' third, while powerFormat and alphaFormat are not used.
        GroupSeqReportWriters.WriteLookTable(0, looks, lookIdx, numStages, infiniteBound, 0, boundFormat, boundFormat, probFormat, header)
    End Sub

    ''' <summary>Writes the per-stage spending table.</summary>
    Private Sub ReportBoundaryDetail(ByRef lookIdx As Integer, ByRef finalLook As Integer, ByRef numStages As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rulers As PassStructures.RulerType(), ByRef infiniteBound As Double, ByRef boundFormat As String, ByRef probFormat As String, ByRef powerFormat As String, ByRef alphaFormat As String, ByRef zFormat As String, ByRef nominalFormat As String, ByRef reportObjects As Object(), ByRef header As PassStructures.HeType)
        ' Selector 1 with level 0. The format slots get nominalFormat, boundFormat and probFormat,
        ' so zFormat, powerFormat and alphaFormat are taken but do not reach the table.
        GroupSeqReportWriters.WriteLookTable(1, looks, lookIdx, numStages, infiniteBound, 0, nominalFormat, boundFormat, probFormat, header)
    End Sub

    ''' <summary>Writes the per-stage power-side table (effective bounds, power spend, conditional power).</summary>
    Private Sub ReportAlphaSpending(ByRef lookIdx As Integer, ByRef finalLook As Integer, ByRef numStages As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rulers As PassStructures.RulerType(), ByRef infiniteBound As Double, ByRef boundFormat As String, ByRef probFormat As String, ByRef powerFormat As String, ByRef alphaFormat As String, ByRef reportObjects As Object(), ByRef testAlpha As Double, ByRef sizeFormat As String, ByRef meanFormat As String, ByRef infoFormat As String, ByRef header As PassStructures.HeType)
        ' Selector 2 is the only WriteLookTable call in this module that passes testAlpha as the
        ' level. sizeFormat, boundFormat and probFormat fill the format slots, and meanFormat,
        ' infoFormat, powerFormat and alphaFormat are dropped.
        GroupSeqReportWriters.WriteLookTable(2, looks, lookIdx, numStages, infiniteBound, testAlpha, sizeFormat, boundFormat, probFormat, header)
    End Sub

    ''' <summary>Builds the boundary plots picked on the panel.</summary>
    Private Sub BuildPlots(ByRef lookIdx As Integer, ByRef design As BoundaryCalculator.GroupSequentialType, ByRef subjects As BoundaryCalculator.GSSubjectType(), ByRef looks As BoundaryCalculator.LookType(), ByRef infiniteBound As Double, ByRef panel As PASS_2025.PanelFrm, ByRef panels As PassStructures.PanelObjType(), ByRef plotFlags As Integer())
        ' SetLineDirections is handed over as a delegate, so the plot builder calls back into this
        ' module's SetLineDirections. design, looks, lookIdx, infiniteBound, panels and plotFlags
        ' are forwarded, while subjects and panel are not.
        GroupSeqReportWriters.BuildBoundaryPlots(design, looks, lookIdx, infiniteBound, panels, plotFlags, AddressOf SetLineDirections)
    End Sub

    ''' <summary>Writes one alpha-spending section (first argument picks the set).</summary>
    Private Sub ReportSpendingSet(ByRef setNumber As Integer, ByRef lookIdx As Integer, ByRef numStages As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef finalLook As Integer, ByRef boundaryScale As Integer, ByRef testAlpha As Double, ByRef sizeFormat As String, ByRef boundFormat As String, ByRef alphaFormat As String, ByRef nominalFormat As String, ByRef betaFormat As String, ByRef reportObjects As Object(), ByRef rulers As PassStructures.RulerType(), ByRef header As PassStructures.HeType)
        ' False selects the alpha side with testAlpha as the level. Only sizeFormat and
        ' alphaFormat are forwarded, and finalLook and boundaryScale stay unused.
        GroupSeqReportWriters.WriteSpendingSection(setNumber, False, looks, lookIdx, numStages, testAlpha, sizeFormat, alphaFormat, header)
    End Sub

    ''' <summary>Writes one beta-spending section (first argument picks the set).</summary>
    Private Sub ReportBetaSpendingSet(ByRef setNumber As Integer, ByRef lookIdx As Integer, ByRef numStages As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef finalLook As Integer, ByRef boundaryScale As Integer, ByRef testBeta As Double, ByRef sizeFormat As String, ByRef boundFormat As String, ByRef alphaFormat As String, ByRef nominalFormat As String, ByRef betaFormat As String, ByRef reportObjects As Object(), ByRef rulers As PassStructures.RulerType(), ByRef header As PassStructures.HeType)
        ' This call is the same as ReportSpendingSet except for True and testBeta as the level.
        ' The second format is still alphaFormat, and betaFormat is not passed.
        GroupSeqReportWriters.WriteSpendingSection(setNumber, True, looks, lookIdx, numStages, testBeta, sizeFormat, alphaFormat, header)
    End Sub

End Module
