Option Explicit On

''' <summary>
''' The report writers DesignUtilities calls under these names; each forwards to GroupSeqReportWriters.
''' </summary>
Partial Module DesignUtilities

    ''' <summary>Fills the stage table of one design pass (first argument: 1 alternative, 0 null) and returns its totals.</summary>
    Private Sub khs(ByVal p0 As Integer, ByRef lookIndex As Integer, ByRef numStages As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef resultIndex As Integer, ByRef resultA As Double, ByRef resultB As Double, ByRef footer1 As Double, ByRef footer2 As Double, ByRef simulationCount As Integer, ByRef panel As PASS_2025.PanelFrm, ByRef meanData As BoundaryCalculator.GSMeanType, ByRef outputType As Integer, ByRef missingValue As Double, ByRef boundFormat As String, ByRef infoFormat As String, ByRef probFormat As String, ByRef countFormat As String, ByRef resultsTable1 As Object(,), ByRef rulers As PassStructures.RulerType(), ByRef header As PassStructures.HeType)
        ' In the writer's order, lookIndex and numStages come after the looks array. Next come
        ' resultA, resultB and the two footer values, then resultsTable1 and missingValue, and
        ' last the info, bound and probability formats. p0 is ByVal so a literal selector can be
        ' passed.
        GroupSeqReportWriters.ComputeStageTable(p0, looks, lookIndex, numStages, resultA, resultB, footer1, footer2, resultsTable1, missingValue, infoFormat, boundFormat, probFormat)
    End Sub

    ''' <summary>Writes the design result row (target, sample sizes, both results, level, stages).</summary>
    Private Sub khk(ByRef reportCode As Integer, ByRef resultCode As Integer, ByRef solveMode As Integer, ByRef targetValue As Double, ByRef n1 As Double, ByRef n2 As Double, ByRef selectedResult As Double, ByRef selectedResult2 As Double, ByRef lookIndex As Integer, ByRef resultIndex As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef testAlpha As Double, ByRef boundaryOption As Integer, ByRef zFormat As String, ByRef powerFormat As String, ByRef rulers As PassStructures.RulerType(), ByRef panelValues As PassStructures.PanelObjType(), ByRef header As PassStructures.HeType)
        ' The writer receives the looks, targetValue, both sample sizes, the two selected results
        ' and testAlpha. It then receives powerFormat before zFormat, which is the reverse of
        ' their order in this routine's own parameter list.
        GroupSeqReportWriters.WriteDesignResults(looks, targetValue, n1, n2, selectedResult, selectedResult2, testAlpha, powerFormat, zFormat, header)
    End Sub

    ''' <summary>Writes the per-stage boundary table.</summary>
    Private Sub khl(ByRef lookIndex As Integer, ByRef resultIndex As Integer, ByRef numStages As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rulers As PassStructures.RulerType(), ByRef missingValue As Double, ByRef powerFormat As String, ByRef probFormat As String, ByRef infoFormat As String, ByRef boundFormat As String, ByRef panelObjects As Object(), ByRef header As PassStructures.HeType)
        ' Selector 0 asks WriteLookTable for the boundary table. The alpha slot is 0 here and in
        ' the spending call, since only khn passes testAlpha. The formats go info, bound, power.
        GroupSeqReportWriters.WriteLookTable(0, looks, lookIndex, numStages, missingValue, 0, infoFormat, boundFormat, powerFormat, header)
    End Sub

    ''' <summary>Writes the per-stage spending table.</summary>
    Private Sub khm(ByRef lookIndex As Integer, ByRef resultIndex As Integer, ByRef numStages As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rulers As PassStructures.RulerType(), ByRef missingValue As Double, ByRef powerFormat As String, ByRef probFormat As String, ByRef infoFormat As String, ByRef boundFormat As String, ByRef nFormat As String, ByRef meanFormat As String, ByRef panelObjects As Object(), ByRef header As PassStructures.HeType)
        ' This is the same call as khl except for selector 1, which switches WriteLookTable to the
        ' spending table. missingValue is handed on in the same place for every table.
        GroupSeqReportWriters.WriteLookTable(1, looks, lookIndex, numStages, missingValue, 0, infoFormat, boundFormat, powerFormat, header)
    End Sub

    ''' <summary>Writes the per-stage power-side table (effective bounds, power spend, conditional power).</summary>
    Private Sub khn(ByRef lookIndex As Integer, ByRef resultIndex As Integer, ByRef numStages As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rulers As PassStructures.RulerType(), ByRef missingValue As Double, ByRef powerFormat As String, ByRef probFormat As String, ByRef infoFormat As String, ByRef boundFormat As String, ByRef panelObjects As Object(), ByRef testAlpha As Double, ByRef zFormat As String, ByRef countFormat As String, ByRef deltaFormat As String, ByRef header As PassStructures.HeType)
        ' Selector 2 together with the real testAlpha gives the power-side table. The writer
        ' receives the same info, bound and power formats, in the same order, as the boundary and
        ' spending tables.
        GroupSeqReportWriters.WriteLookTable(2, looks, lookIndex, numStages, missingValue, testAlpha, infoFormat, boundFormat, powerFormat, header)
    End Sub

    ''' <summary>Builds the boundary plots picked on the panel.</summary>
    Private Sub khv(ByRef lookIndex As Integer, ByRef sequential As BoundaryCalculator.GroupSequentialType, ByRef subjects As BoundaryCalculator.GSSubjectType(), ByRef looks As BoundaryCalculator.LookType(), ByRef missingValue As Double, ByRef panel As PASS_2025.PanelFrm, ByRef panelValues As PassStructures.PanelObjType(), ByRef plotFlags As Integer())
        ' panelValues and plotFlags decide which plots are built. The SetLineDirections delegate
        ' lets the builder call back into this module's own routine to set the direction of the
        ' plotted lines.
        GroupSeqReportWriters.BuildBoundaryPlots(sequential, looks, lookIndex, missingValue, panelValues, plotFlags, AddressOf SetLineDirections)
    End Sub

    ''' <summary>Writes one alpha-spending section (first argument picks the set).</summary>
    Private Sub khp(ByRef section As Integer, ByRef row As Integer, ByRef numStages As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef resultIndex As Integer, ByRef boundaryOption As Integer, ByRef testAlpha As Double, ByRef zFormat As String, ByRef powerFormat As String, ByRef boundFormat As String, ByRef meanFormat As String, ByRef timeFormat As String, ByRef panelObjects As Object(), ByRef rulers As PassStructures.RulerType(), ByRef header As PassStructures.HeType)
        ' The second argument, False, selects the alpha side. The writer receives row, not
        ' resultIndex, as its scenario index, and zFormat is passed ahead of powerFormat.
        GroupSeqReportWriters.WriteSpendingSection(section, False, looks, row, numStages, testAlpha, zFormat, powerFormat, header)
    End Sub

    ''' <summary>Writes one beta-spending section (first argument picks the set).</summary>
    Private Sub khr(ByRef section As Integer, ByRef row As Integer, ByRef numStages As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef resultIndex As Integer, ByRef boundaryOption As Integer, ByRef testBeta As Double, ByRef zFormat As String, ByRef powerFormat As String, ByRef boundFormat As String, ByRef meanFormat As String, ByRef timeFormat As String, ByRef panelObjects As Object(), ByRef rulers As PassStructures.RulerType(), ByRef header As PassStructures.HeType)
        ' This is the beta counterpart of khp: True goes in the second place and testBeta supplies
        ' the level. Every other argument stays in the same position as in the alpha call.
        GroupSeqReportWriters.WriteSpendingSection(section, True, looks, row, numStages, testBeta, zFormat, powerFormat, header)
    End Sub

End Module
