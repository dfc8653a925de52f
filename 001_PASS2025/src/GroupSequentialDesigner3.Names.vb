Option Explicit On

''' <summary>
''' The report writers GroupSequentialDesigner3 calls under these names; each forwards to GroupSeqReportWriters.
''' </summary>
Partial Module GroupSequentialDesigner3

    ''' <summary>Fills the stage table of one design pass (first argument: 1 alternative, 0 null) and returns its totals.</summary>
    Private Sub hvi(ByVal p0 As Integer, ByRef lookIndex As Integer, ByRef numStages As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef reportRow As Integer, ByRef solvedA As Double, ByRef solvedB As Double, ByRef upperExtra1 As Double, ByRef upperExtra2 As Double, ByRef maxIterations As Integer, ByRef panel As PASS_2025.PanelFrm, ByRef meanDesign As BoundaryCalculator.GSMeanType, ByRef solveFor As Integer, ByRef missingValue As Double, ByRef valueFormat As String, ByRef timeFormat As String, ByRef zFormat As String, ByRef meanFormat As String, ByRef upperTable As Object(,), ByRef rulers As PassStructures.RulerType(), ByRef header As PassStructures.HeType)
        ' p0 is the only ByVal parameter, so the caller can pass a literal 1 or 0 as the pass
        ' selector. The arguments go in this order: looks, then lookIndex and numStages. solvedA
        ' and solvedB take the two result slots, followed by upperExtra1, upperExtra2, upperTable
        ' and missingValue. valueFormat fills both the first and third format slots, with zFormat
        ' between them. These result parameters are ByRef, so values reach the caller's variables
        ' only if ComputeStageTable also writes them back by reference.
        GroupSeqReportWriters.ComputeStageTable(p0, looks, lookIndex, numStages, solvedA, solvedB, upperExtra1, upperExtra2, upperTable, missingValue, valueFormat, zFormat, valueFormat)
    End Sub

    ''' <summary>Writes the design result row (target, sample sizes, both results, level, stages).</summary>
    Private Sub hva(ByRef reportCount As Integer, ByRef reportOption As Integer, ByRef checkEnabled As Integer, ByRef targetValue As Double, ByRef n1 As Double, ByRef n2 As Double, ByRef chosenResult As Double, ByRef chosenLowResult As Double, ByRef lookIndex As Integer, ByRef reportRow As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef testAlpha As Double, ByRef boundScale As Integer, ByRef alphaFormat As String, ByRef sampleFormat As String, ByRef rulers As PassStructures.RulerType(), ByRef panelObjects As PassStructures.PanelObjType(), ByRef header As PassStructures.HeType)
        ' WriteDesignResults gets its values in this order: looks, targetValue, n1, n2,
        ' chosenResult, chosenLowResult and testAlpha. alphaFormat and sampleFormat are its two
        ' format strings, then comes the header. The callee tells the two results and the two
        ' formats apart only by position, so swapping either pair changes what it receives.
        GroupSeqReportWriters.WriteDesignResults(looks, targetValue, n1, n2, chosenResult, chosenLowResult, testAlpha, alphaFormat, sampleFormat, header)
    End Sub

    ''' <summary>Writes the per-stage boundary table.</summary>
    Private Sub hvb(ByRef lookIndex As Integer, ByRef reportRow As Integer, ByRef numStages As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rulers As PassStructures.RulerType(), ByRef missingValue As Double, ByRef sampleFormat As String, ByRef zFormat As String, ByRef timeFormat As String, ByRef valueFormat As String, ByRef reportObjects As Object(), ByRef header As PassStructures.HeType)
        ' The first argument of WriteLookTable picks the table. This wrapper passes 0, the
        ' spending wrapper 1 and the power-side wrapper 2. With selector 0 the level slot gets 0.
        ' sampleFormat fills the first and last format slots, with zFormat between them.
        GroupSeqReportWriters.WriteLookTable(0, looks, lookIndex, numStages, missingValue, 0, sampleFormat, zFormat, sampleFormat, header)
    End Sub

    ''' <summary>Writes the per-stage spending table.</summary>
    Private Sub hvc(ByRef lookIndex As Integer, ByRef reportRow As Integer, ByRef numStages As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rulers As PassStructures.RulerType(), ByRef missingValue As Double, ByRef sampleFormat As String, ByRef zFormat As String, ByRef timeFormat As String, ByRef valueFormat As String, ByRef probFormat As String, ByRef powerFormat As String, ByRef reportObjects As Object(), ByRef header As PassStructures.HeType)
        ' This is the same call as the boundary table, except that it passes selector 1 and puts
        ' probFormat in the last format slot. The level slot stays 0.
        GroupSeqReportWriters.WriteLookTable(1, looks, lookIndex, numStages, missingValue, 0, sampleFormat, zFormat, probFormat, header)
    End Sub

    ''' <summary>Writes the per-stage power-side table (effective bounds, power spend, conditional power).</summary>
    Private Sub hvd(ByRef lookIndex As Integer, ByRef reportRow As Integer, ByRef numStages As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rulers As PassStructures.RulerType(), ByRef missingValue As Double, ByRef sampleFormat As String, ByRef zFormat As String, ByRef timeFormat As String, ByRef valueFormat As String, ByRef reportObjects As Object(), ByRef testAlpha As Double, ByRef alphaFormat As String, ByRef meanFormat As String, ByRef deltaFormat As String, ByRef header As PassStructures.HeType)
        ' Selector 2 is the only WriteLookTable call in this module that passes a real level.
        ' testAlpha takes the slot the other two calls fill with 0, and alphaFormat takes the last
        ' format slot.
        GroupSeqReportWriters.WriteLookTable(2, looks, lookIndex, numStages, missingValue, testAlpha, sampleFormat, zFormat, alphaFormat, header)
    End Sub

    ''' <summary>Builds the boundary plots picked on the panel.</summary>
    Private Sub hvl(ByRef lookIndex As Integer, ByRef groupSeq As BoundaryCalculator.GroupSequentialType, ByRef subjects As BoundaryCalculator.GSSubjectType(), ByRef looks As BoundaryCalculator.LookType(), ByRef missingValue As Double, ByRef panel As PASS_2025.PanelFrm, ByRef panelObjects As PassStructures.PanelObjType(), ByRef subjectFlags As Integer())
        ' AddressOf SetPlotLineDirections passes this module's routine to the shared builder as a
        ' delegate, so line directions come from here while GroupSeqReportWriters does the
        ' building. The other three modules pass SetLineDirections instead. missingValue,
        ' panelObjects and subjectFlags follow lookIndex.
        GroupSeqReportWriters.BuildBoundaryPlots(groupSeq, looks, lookIndex, missingValue, panelObjects, subjectFlags, AddressOf SetPlotLineDirections)
    End Sub

    ''' <summary>Writes one alpha-spending section (first argument picks the set).</summary>
    Private Sub hvf(ByRef mode As Integer, ByRef lookIndex As Integer, ByRef numStages As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef reportRow As Integer, ByRef boundScale As Integer, ByRef testAlpha As Double, ByRef alphaFormat As String, ByRef sampleFormat As String, ByRef valueFormat As String, ByRef powerFormat As String, ByRef boundFormat As String, ByRef reportObjects As Object(), ByRef rulers As PassStructures.RulerType(), ByRef header As PassStructures.HeType)
        ' False selects the alpha side of WriteSpendingSection. mode passes through unchanged as
        ' the set selector, and testAlpha is the level. boundFormat comes before alphaFormat in
        ' the format slots.
        GroupSeqReportWriters.WriteSpendingSection(mode, False, looks, lookIndex, numStages, testAlpha, boundFormat, alphaFormat, header)
    End Sub

    ''' <summary>Writes one beta-spending section (first argument picks the set).</summary>
    Private Sub hvh(ByRef mode As Integer, ByRef lookIndex As Integer, ByRef numStages As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef reportRow As Integer, ByRef boundScale As Integer, ByRef testBeta As Double, ByRef alphaFormat As String, ByRef sampleFormat As String, ByRef valueFormat As String, ByRef powerFormat As String, ByRef boundFormat As String, ByRef reportObjects As Object(), ByRef rulers As PassStructures.RulerType(), ByRef header As PassStructures.HeType)
        ' This matches the alpha call except for True and testBeta. The two sections share one
        ' writer and differ only in these two arguments.
        GroupSeqReportWriters.WriteSpendingSection(mode, True, looks, lookIndex, numStages, testBeta, boundFormat, alphaFormat, header)
    End Sub

End Module
