Option Explicit On

''' <summary>
''' The report writers GroupSeqDesignModule calls under these names; each forwards to GroupSeqReportWriters.
''' </summary>
Partial Module GroupSeqDesignModule

    ''' <summary>Fills the stage table of one design pass (first argument: 1 alternative, 0 null) and returns its totals.</summary>
    Private Sub ComputePowerTable(ByVal p0 As Integer, ByRef lookNo As Integer, ByRef lookCount As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef finalStage As Integer, ByRef powerValue1 As Double, ByRef powerValue2 As Double, ByRef designExtra1 As Double, ByRef designExtra2 As Double, ByRef numSims As Integer, ByRef panel As PASS_2025.PanelFrm, ByRef meanSettings As BoundaryCalculator.GSMeanType, ByRef powerOption As Integer, ByRef infinityValue As Double, ByRef meanFormat As String, ByRef powerFormat As String, ByRef zFormat As String, ByRef deltaFormat As String, ByRef designTable As Object(,), ByRef rulers As PassStructures.RulerType(), ByRef header As PassStructures.HeType)
        ' Of the twenty-one parameters, only p0, looks, lookNo, lookCount, the two power values,
        ' the two design extras, designTable, infinityValue and three format strings are passed
        ' on. The format strings go in the order meanFormat, zFormat, powerFormat, which differs
        ' from their declared order here. finalStage, numSims, panel, meanSettings, powerOption,
        ' deltaFormat, rulers and header are taken but never used, so nothing done with them here
        ' reaches the stage table.
        GroupSeqReportWriters.ComputeStageTable(p0, looks, lookNo, lookCount, powerValue1, powerValue2, designExtra1, designExtra2, designTable, infinityValue, meanFormat, zFormat, powerFormat)
    End Sub

    ''' <summary>Writes the design result row (target, sample sizes, both results, level, stages).</summary>
    Private Sub ComputeSampleSizes(ByRef sampleSizeResult As Integer, ByRef solveFor As Integer, ByRef searchType As Integer, ByRef targetPower As Double, ByRef n1 As Double, ByRef n2 As Double, ByRef designPower As Double, ByRef actualPower As Double, ByRef lookNo As Integer, ByRef finalStage As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef testAlpha As Double, ByRef boundaryScale As Integer, ByRef alphaFormat As String, ByRef nFormat As String, ByRef rulers As PassStructures.RulerType(), ByRef panelObjects As PassStructures.PanelObjType(), ByRef header As PassStructures.HeType)
        ' The writer receives looks, the target, both sample sizes, the two results (designPower
        ' first, actualPower second), testAlpha, alphaFormat, nFormat and header.
        ' sampleSizeResult, solveFor, searchType, lookNo, finalStage, boundaryScale, rulers and
        ' panelObjects stay here unused, so changing them does not alter the row written.
        GroupSeqReportWriters.WriteDesignResults(looks, targetPower, n1, n2, designPower, actualPower, testAlpha, alphaFormat, nFormat, header)
    End Sub

    ''' <summary>Writes the per-stage boundary table.</summary>
    Private Sub WriteSummaryReport(ByRef lookNo As Integer, ByRef finalStage As Integer, ByRef lookCount As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rulers As PassStructures.RulerType(), ByRef infinityValue As Double, ByRef nFormat As String, ByRef zFormat As String, ByRef powerFormat As String, ByRef meanFormat As String, ByRef reportItems As Object(), ByRef header As PassStructures.HeType)
        ' The leading 0 is the selector that separates this table from the two calls below, which
        ' pass 1 and 2. The level slot gets a literal 0 rather than testAlpha, which this method
        ' does not take. finalStage, meanFormat, reportItems and rulers are accepted but not
        ' forwarded.
        GroupSeqReportWriters.WriteLookTable(0, looks, lookNo, lookCount, infinityValue, 0, nFormat, zFormat, powerFormat, header)
    End Sub

    ''' <summary>Writes the per-stage spending table.</summary>
    Private Sub WriteBoundaryReport(ByRef lookNo As Integer, ByRef finalStage As Integer, ByRef lookCount As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rulers As PassStructures.RulerType(), ByRef infinityValue As Double, ByRef nFormat As String, ByRef zFormat As String, ByRef powerFormat As String, ByRef meanFormat As String, ByRef sigmaFormat As String, ByRef probFormat As String, ByRef reportItems As Object(), ByRef header As PassStructures.HeType)
        ' This call matches WriteSummaryReport except for selector 1. The extra sigmaFormat and
        ' probFormat parameters are not passed on, so only nFormat, zFormat and powerFormat can
        ' affect this table.
        GroupSeqReportWriters.WriteLookTable(1, looks, lookNo, lookCount, infinityValue, 0, nFormat, zFormat, powerFormat, header)
    End Sub

    ''' <summary>Writes the per-stage power-side table (effective bounds, power spend, conditional power).</summary>
    Private Sub WriteDetailReport(ByRef lookNo As Integer, ByRef finalStage As Integer, ByRef lookCount As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rulers As PassStructures.RulerType(), ByRef infinityValue As Double, ByRef nFormat As String, ByRef zFormat As String, ByRef powerFormat As String, ByRef meanFormat As String, ByRef reportItems As Object(), ByRef testAlpha As Double, ByRef alphaFormat As String, ByRef deltaFormat As String, ByRef infoFormat As String, ByRef header As PassStructures.HeType)
        ' Of the three WriteLookTable calls in this module, only this one, with selector 2, hands
        ' the real testAlpha to the level slot instead of 0. alphaFormat, deltaFormat, infoFormat
        ' and meanFormat are taken but unused.
        GroupSeqReportWriters.WriteLookTable(2, looks, lookNo, lookCount, infinityValue, testAlpha, nFormat, zFormat, powerFormat, header)
    End Sub

    ''' <summary>Builds the boundary plots picked on the panel.</summary>
    Private Sub BuildPlotData(ByRef lookNo As Integer, ByRef groupSeq As BoundaryCalculator.GroupSequentialType, ByRef subjects As BoundaryCalculator.GSSubjectType(), ByRef looks As BoundaryCalculator.LookType(), ByRef infinityValue As Double, ByRef panel As PASS_2025.PanelFrm, ByRef panelObjects As PassStructures.PanelObjType(), ByRef plotCounts As Integer())
        ' SetLineDirections goes over as a delegate, so the plot builder calls back into this
        ' module's own SetLineDirections. subjects and panel are not passed.
        GroupSeqReportWriters.BuildBoundaryPlots(groupSeq, looks, lookNo, infinityValue, panelObjects, plotCounts, AddressOf SetLineDirections)
    End Sub

    ''' <summary>Writes one alpha-spending section (first argument picks the set).</summary>
    Private Sub WriteBoundaryPlot(ByRef plotType As Integer, ByRef lookNo As Integer, ByRef lookCount As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef finalStage As Integer, ByRef boundaryScale As Integer, ByRef testAlpha As Double, ByRef alphaFormat As String, ByRef nFormat As String, ByRef meanFormat As String, ByRef probFormat As String, ByRef betaFormat As String, ByRef reportItems As Object(), ByRef rulers As PassStructures.RulerType(), ByRef header As PassStructures.HeType)
        ' False selects the alpha side, and testAlpha fills the level slot. nFormat and
        ' alphaFormat are the only formats forwarded, and boundaryScale and finalStage are
        ' dropped.
        GroupSeqReportWriters.WriteSpendingSection(plotType, False, looks, lookNo, lookCount, testAlpha, nFormat, alphaFormat, header)
    End Sub

    ''' <summary>Writes one beta-spending section (first argument picks the set).</summary>
    Private Sub WriteSpendingPlot(ByRef plotType As Integer, ByRef lookNo As Integer, ByRef lookCount As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef finalStage As Integer, ByRef boundaryScale As Integer, ByRef testBeta As Double, ByRef alphaFormat As String, ByRef nFormat As String, ByRef meanFormat As String, ByRef probFormat As String, ByRef betaFormat As String, ByRef reportItems As Object(), ByRef rulers As PassStructures.RulerType(), ByRef header As PassStructures.HeType)
        ' This call is identical to WriteBoundaryPlot except for True and testBeta as the level.
        ' The second format slot still gets alphaFormat, while betaFormat stays unused.
        GroupSeqReportWriters.WriteSpendingSection(plotType, True, looks, lookNo, lookCount, testBeta, nFormat, alphaFormat, header)
    End Sub

    ''' <summary>
    ''' The table of the three-state option values the report calls pass to ArgumentPacker.FinishReportTable:
    ''' 0 = False, 1 = True, 2 = the default; an index not held throws, as in ConstantTable2.
    ''' </summary>
    Private Function ConstantTriStateValue(ByVal n As Integer) As TriState
        ' The result is not n cast to TriState: in Microsoft.VisualBasic, TriState.True is -1 and
        ' UseDefault is -2. So an input of 1 yields -1 and 2 yields -2, while only 0 keeps its
        ' value.
        Select Case n
            Case 0 : Return TriState.False
            Case 1 : Return TriState.True
            Case 2 : Return TriState.UseDefault
        End Select
        ' Any n without a Case, such as 3 or -1, leaves the Select and ends here with no fallback
        ' value. Callers must therefore pass only 0, 1 or 2.
        Throw New ArgumentOutOfRangeException(NameOf(n))
    End Function

End Module
