Option Explicit On

''' <summary>
''' The report writers GroupSeqReportModule calls under these names; each forwards to GroupSeqReportWriters.
''' </summary>
Partial Module GroupSeqReportModule

    ''' <summary>Fills the stage table of one design pass (first argument: 1 alternative, 0 null) and returns its totals.</summary>
    Private Sub kfm(ByVal p0 As Integer, ByRef look As Integer, ByRef numStages As Integer, ByRef lookData As BoundaryCalculator.LookType(), ByRef outputFlag As Integer, ByRef valueA As Double, ByRef valueB As Double, ByRef bound1A As Double, ByRef bound1B As Double, ByRef msg As Integer, ByRef panel As PASS_2025.PanelFrm, ByRef meanData As BoundaryCalculator.GSMeanType, ByRef accrualTime As Double, ByRef accrualGamma As Double, ByRef dropout1 As Double, ByRef dropout2 As Double, ByRef lookTimes As Double(), ByRef resultChoice As Integer, ByRef infiniteBound As Double, ByRef reportOption As Integer, ByRef reportValue1 As Double, ByRef reportValue2 As Double, ByRef valueText5 As String, ByRef valueText4 As String, ByRef valueText3 As String, ByRef valueText9 As String, ByRef table1 As Object(,), ByRef stageFlags1 As Integer(), ByRef values1 As Double(), ByRef values2 As Double(), ByRef rulers As PassStructures.RulerType(), ByRef he As PassStructures.HeType)
        ' Format slots get valueText5, valueText4 and valueText5, so the first and last carry the
        ' same string, and valueText3 and valueText9 are unused. lookData goes in before look,
        ' though it is declared after it. The accrual, dropout, lookTimes, reportValue,
        ' stageFlags1, values1, values2, reportOption, resultChoice, msg, outputFlag, panel,
        ' meanData, rulers and he parameters are all taken but not forwarded.
        GroupSeqReportWriters.ComputeStageTable(p0, lookData, look, numStages, valueA, valueB, bound1A, bound1B, table1, infiniteBound, valueText5, valueText4, valueText5)
    End Sub

    ''' <summary>Writes the rows of the stage table of one pass.</summary>
    Private Sub kfo(ByVal p0 As Integer, ByRef look As Integer, ByRef numStages As Integer, ByRef lookData As BoundaryCalculator.LookType(), ByRef outputFlag As Integer, ByRef valueA As Double, ByRef valueB As Double, ByRef bound1A As Double, ByRef bound1B As Double, ByRef msg As Integer, ByRef randomSeed As Double, ByRef useRandom As Boolean, ByRef panel As PASS_2025.PanelFrm, ByRef meanData As BoundaryCalculator.GSMeanType, ByRef resultChoice As Integer, ByRef infiniteBound As Double, ByRef reportOption As Integer, ByRef valueText5 As String, ByRef valueText4 As String, ByRef valueText3 As String, ByRef valueText9 As String, ByRef table1 As Object(,), ByRef stageFlags1 As Integer(), ByRef values1 As Double(), ByRef values2 As Double(), ByRef rulers As PassStructures.RulerType(), ByRef he As PassStructures.HeType)
        ' Only table1, numStages and he are passed, so the p0 pass flag and every bound, value and
        ' format here are ignored. The rows written depend entirely on what table1 holds at the
        ' call. kfm is the method in this module that passes table1 to ComputeStageTable.
        GroupSeqReportWriters.WriteStageTableRows(table1, numStages, he)
    End Sub

    ''' <summary>Writes the design result row (target, sample sizes, both results, level, stages).</summary>
    Private Sub kfe(ByRef baseValue As Integer, ByRef infoType As Integer, ByRef solveType As Integer, ByRef targetValue As Double, ByRef n1 As Double, ByRef n2 As Double, ByRef result1 As Double, ByRef result2 As Double, ByRef look As Integer, ByRef outputFlag As Integer, ByRef lookData As BoundaryCalculator.LookType(), ByRef testAlpha As Double, ByRef boundaryScale As Integer, ByRef accrualTime As Double, ByRef accrualFlag As Integer, ByRef accrualPercent As Double, ByRef accrualGamma As Double, ByRef totalTime As Double, ByRef dropout1 As Double, ByRef dropout2 As Double, ByRef valueText1 As String, ByRef valueText2 As String, ByRef rulers As PassStructures.RulerType(), ByRef panelObjects As PassStructures.PanelObjType(), ByRef he As PassStructures.HeType)
        ' valueText1 fills both format slots, and valueText2 is unused. The accrual, dropout,
        ' totalTime, baseValue, infoType, solveType, look, outputFlag, boundaryScale, rulers and
        ' panelObjects parameters are accepted but do not reach the row written. result1 and
        ' result2 go, in that order, to the two result slots.
        GroupSeqReportWriters.WriteDesignResults(lookData, targetValue, n1, n2, result1, result2, testAlpha, valueText1, valueText1, he)
    End Sub

    ''' <summary>Writes the per-stage boundary table.</summary>
    Private Sub kff(ByRef look As Integer, ByRef outputFlag As Integer, ByRef numStages As Integer, ByRef lookTimes As Double(), ByRef lookData As BoundaryCalculator.LookType(), ByRef rulers As PassStructures.RulerType(), ByRef infiniteBound As Double, ByRef valueText2 As String, ByRef valueText3 As String, ByRef valueText4 As String, ByRef valueText5 As String, ByRef valueText6 As String, ByRef reportData As Object(), ByRef he As PassStructures.HeType)
        ' Selector 0 with level 0. valueText2 fills the first and third format slots and
        ' valueText3 the second, while valueText4 to valueText6, lookTimes, outputFlag and
        ' reportData are not passed.
        GroupSeqReportWriters.WriteLookTable(0, lookData, look, numStages, infiniteBound, 0, valueText2, valueText3, valueText2, he)
    End Sub

    ''' <summary>Writes the per-stage spending table.</summary>
    Private Sub kfg(ByRef look As Integer, ByRef outputFlag As Integer, ByRef numStages As Integer, ByRef lookTimes As Double(), ByRef lookData As BoundaryCalculator.LookType(), ByRef rulers As PassStructures.RulerType(), ByRef infiniteBound As Double, ByRef valueText2 As String, ByRef valueText3 As String, ByRef valueText4 As String, ByRef valueText5 As String, ByRef valueText6 As String, ByRef valueText7 As String, ByRef valueText8 As String, ByRef reportData As Object(), ByRef he As PassStructures.HeType)
        ' This call uses the same format mapping as kff, valueText2, valueText3 and valueText2, so
        ' the two tables differ only by selector 1. valueText4 to valueText8 and lookTimes stay
        ' unused.
        GroupSeqReportWriters.WriteLookTable(1, lookData, look, numStages, infiniteBound, 0, valueText2, valueText3, valueText2, he)
    End Sub

    ''' <summary>Writes the per-stage power-side table (effective bounds, power spend, conditional power).</summary>
    Private Sub kfh(ByRef look As Integer, ByRef outputFlag As Integer, ByRef numStages As Integer, ByRef lookData As BoundaryCalculator.LookType(), ByRef rulers As PassStructures.RulerType(), ByRef infiniteBound As Double, ByRef valueText2 As String, ByRef valueText6 As String, ByRef valueText3 As String, ByRef valueText4 As String, ByRef valueText5 As String, ByRef reportData As Object(), ByRef testAlpha As Double, ByRef valueText1 As String, ByRef valueText9 As String, ByRef valueText10 As String, ByRef he As PassStructures.HeType)
        ' Selector 2 passes testAlpha as the level. Its format slots get valueText2, valueText6
        ' and valueText2, where valueText6 is declared second among this method's strings.
        ' valueText1, 3, 4, 5, 9 and 10 are dropped.
        GroupSeqReportWriters.WriteLookTable(2, lookData, look, numStages, infiniteBound, testAlpha, valueText2, valueText6, valueText2, he)
    End Sub

    ''' <summary>Builds the boundary plots picked on the panel.</summary>
    Private Sub kfq(ByRef look As Integer, ByRef gsData As BoundaryCalculator.GroupSequentialType, ByRef subjects As BoundaryCalculator.GSSubjectType(), ByRef lookData As BoundaryCalculator.LookType(), ByRef infiniteBound As Double, ByRef panel As PASS_2025.PanelFrm, ByRef panelObjects As PassStructures.PanelObjType(), ByRef plotFlags As Integer())
        ' SetLineDirections is passed as a delegate, so the plot builder calls back into this
        ' module's SetLineDirections. subjects and panel are not forwarded.
        GroupSeqReportWriters.BuildBoundaryPlots(gsData, lookData, look, infiniteBound, panelObjects, plotFlags, AddressOf SetLineDirections)
    End Sub

    ''' <summary>Writes one alpha-spending section (first argument picks the set).</summary>
    Private Sub kfj(ByRef side As Integer, ByRef grp As Integer, ByRef msg As Integer, ByRef rslt As BoundaryCalculator.LookType(), ByRef info As Integer, ByRef NumTimes As Integer, ByRef level As Double, ByRef directions As String, ByRef alphas As String, ByRef betas As String, ByRef powers As String, ByRef n1s As String, ByRef c As Object(), ByRef ChartRulers As PassStructures.RulerType(), ByRef he As PassStructures.HeType)
        ' Arguments are reordered on the way through: side goes to the selector, rslt to the look
        ' array, grp to the look index, msg to the count and level to the level slot. alphas fills
        ' both format slots, and directions, betas, powers, n1s, info, NumTimes, c and ChartRulers
        ' are unused.
        GroupSeqReportWriters.WriteSpendingSection(side, False, rslt, grp, msg, level, alphas, alphas, he)
    End Sub

    ''' <summary>Writes one beta-spending section (first argument picks the set).</summary>
    Private Sub kfl(ByRef side As Integer, ByRef grp As Integer, ByRef msg As Integer, ByRef rslt As BoundaryCalculator.LookType(), ByRef info As Integer, ByRef NumTimes As Integer, ByRef level As Double, ByRef directions As String, ByRef alphas As String, ByRef betas As String, ByRef powers As String, ByRef n1s As String, ByRef c As Object(), ByRef ChartRulers As PassStructures.RulerType(), ByRef he As PassStructures.HeType)
        ' This call is identical to kfj except that True selects the beta side. The same argument
        ' reordering applies, and alphas again fills both format slots while betas is not passed.
        GroupSeqReportWriters.WriteSpendingSection(side, True, rslt, grp, msg, level, alphas, alphas, he)
    End Sub

End Module
