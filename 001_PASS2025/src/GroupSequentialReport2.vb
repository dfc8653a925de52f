' Builds multi-stage stopping boundaries for comparing two means and writes the resulting report.
' RunAnalysis reads its settings from the panel object array and fills a template look at index 0
' of the looks array with means, sigmas, sample sizes, spending functions and information
' proportions. It copies that design into one look per stage, hands cloned look arrays to the
' BoundaryCalculator routine chosen by the design code, and copies the efficacy, harm and futility
' bounds back into the matching spending records. It then calls SolveDesign twice, stopping after
' the first call when a solve target is not met, and passes both result tables to report writers
' gated by section flags. The CopyLooksFor helpers recast one boundary type as an efficacy problem
' on a clone, so one calculator serves all four types, and the Hold fields carry the original
' hypothesis, alpha and beta across those clones.
Partial Module GroupSequentialReport2

    ''' <summary>
    ''' Runs the whole analysis with every input and output passed ByRef, so the caller sees each
    ''' assignment made here, including the formats, flags, addedStages and the looks array. The
    ''' steps depend on order: design code and hypothesis before ReadSpendingFunction, proportions
    ''' and sigmas before ComputeInformation, boundary arrays before the design-specific
    ''' calculators, and both SolveDesign calls before the reports that print their tables. When the
    ''' spending reads or the proportion parser report an error, it returns early with errorMessage
    ''' set and nothing solved or reported.
    ''' </summary>
    Private Sub RunAnalysis(ByRef solveFor As Integer, ByRef targetValue As Double, ByRef targetDirection As Integer, ByRef resultColumn As Integer,
            ByRef mean1 As Double, ByRef mean2 As Double, ByRef margin As Double, ByRef sigma1 As Double, ByRef sigma2 As Double, ByRef alpha As Double,
            ByRef n1 As Double, ByRef n2 As Double, ByRef lowerResult As Double, ByRef upperResult As Double, ByRef firstLower As Double, ByRef firstUpper As Double,
            ByRef firstResult As Double, ByRef secondResult As Double, ByRef missingValue As Double, ByRef formatWidth As Double, ByRef meanStart As Double,
            ByRef looks As BoundaryCalculator.LookType(), ByRef numStages As Integer, ByRef lookStart As Integer, ByRef lookIndex As Integer, ByRef lookEnd As Integer,
            ByRef pointCount As Integer, ByRef seedValue As Double, ByRef seedRandom As Boolean, ByRef addedStages As Integer(), ByRef subjectFlags As Integer(),
            ByRef errorMessage As String, ByRef sideCode As Integer, ByRef sectionFlag1 As Integer, ByRef sectionFlag2 As Integer, ByRef sectionFlag3 As Integer,
            ByRef sectionFlag4 As Integer, ByRef sectionFlag5 As Integer, ByRef panelObjects As PassStructures.PanelObjType(), ByRef reportObjects As Object(),
            ByRef plotIndex As Integer, ByRef reportIndex As Integer, ByRef sections As PassStructures.SectionListType(), ByRef optionFlag As Integer,
            ByRef resultSelector As Integer, ByRef format1 As String, ByRef format2 As String, ByRef format3 As String, ByRef format4 As String,
            ByRef format5 As String, ByRef format6 As String, ByRef format7 As String, ByRef format8 As String, ByRef format9 As String, ByRef format10 As String,
            ByRef alphaValue As Double, ByRef betaValue As Double, ByRef plotFiles As String(), ByRef subjects As BoundaryCalculator.GSSubjectType(),
            ByRef gsInfo As BoundaryCalculator.GroupSequentialType, ByRef gsMeans As BoundaryCalculator.GSMeanType, ByRef rulers As PassStructures.RulerType(),
            ByRef panel As PASS_2025.PanelFrm, ByRef report As PassStructures.HeType)
        ' Lower and upper values of the latest SolveDesign call; the second call overwrites the
        ' first, and both summary reports at the end receive the values left by the second call.
        Dim lowerValue, upperValue As Double
        ' Result tables from the first and second SolveDesign calls; WriteSummaryReport reads one
        ' row per stage from each of them.
        Dim firstTable, secondTable As Object(,)
        ' Auxiliary values from each SolveDesign call, kept apart so each summary report prints
        ' its own pair in the footer branch that uses them.
        Dim firstLowerAux, firstUpperAux, secondLowerAux, secondUpperAux As Double
        ' Information-spacing choice from the panel, kept as Object, so the comparisons below are
        ' late-bound equality tests.
        Dim infoSpec As Object
        Dim stage, stageIndex As Integer
        ' Parameter handed to the futility spending reads; it comes from the same panel entry that
        ' later becomes betaValue, so futility spending is read against the beta level.
        Dim futilityParam As Double
        Dim rowCounter As Integer
        ' Stage count from the panel; the per-stage arrays below are sized from it, with index 0
        ' reserved for the design-level value and indexes up to stageCount for the stages.
        Dim stageCount As Integer = CInt(panelObjects(ConstantTable2.ConstantHashValue(1637)).ValueArray(ConstantTable2.ConstantHashValue(0)))

        ' Index 0 is the design template and the stage entries are filled from it further down.
        ' The clone loops in the design cases run up to numStages plus the same constant-table
        ' entry used here, so the array must keep that extra slot.
        looks = New BoundaryCalculator.LookType(stageCount + ConstantTable2.ConstantHashValue(1)) {}
        ' Sentinel for missing bounds: the overlap scans in the four-clone cases skip extending
        ' when either lower bound has this absolute value, and it is passed on to SolveDesign and
        ' the report writers.
        missingValue = ConstantTable2.ConstantKeyValue(20)
        ' These formats are built with the incoming formatWidth, because formatWidth is reassigned
        ' only after this block; moving that assignment earlier would change every format produced
        ' here.
        format6 = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(1711)).ValueArray(ConstantTable2.ConstantHashValue(0)), formatWidth)
        format3 = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(1712)).ValueArray(ConstantTable2.ConstantHashValue(0)), formatWidth)
        format9 = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(2076)).ValueArray(ConstantTable2.ConstantHashValue(0)), formatWidth)
        format8 = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(1264)).ValueArray(ConstantTable2.ConstantHashValue(0)), formatWidth)
        format2 = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(1713)).ValueArray(ConstantTable2.ConstantHashValue(0)), formatWidth)
        format5 = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(1714)).ValueArray(ConstantTable2.ConstantHashValue(0)), formatWidth)
        format1 = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(1715)).ValueArray(ConstantTable2.ConstantHashValue(0)), formatWidth)
        format7 = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(1718)).ValueArray(ConstantTable2.ConstantHashValue(0)), formatWidth)
        format4 = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(1716)).ValueArray(ConstantTable2.ConstantHashValue(0)), formatWidth)
        format10 = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(1717)).ValueArray(ConstantTable2.ConstantHashValue(0)), formatWidth)
        ' With optionFlag zero, the efficacy-plus-harm case stores negated clone upper bounds as
        ' lower bounds; the flag also decides how many plots the two boundary plot reports draw
        ' and is passed to ComputeFinalResults.
        optionFlag = CInt(panelObjects(ConstantTable2.ConstantHashValue(1652)).ValueArray(ConstantTable2.ConstantHashValue(0)))
        ' The design code is the panel selection shifted by a constant-table entry. Later Select
        ' statements subtract the same entry and dispatch on the result as a zero-based case
        ' number.
        looks(ConstantTable2.ConstantHashValue(0)).GSDesign = CInt(panelObjects(ConstantTable2.ConstantHashValue(1645)).ValueArray(ConstantTable2.ConstantHashValue(0)) + ConstantTable2.ConstantHashValue(1))
        ' Remaps the first three panel selections to design codes taken from the constant table;
        ' other selections keep the shifted value. Every later dispatch on GSDesign sees the
        ' remapped code, so the case numbers below refer to the remapped value.
        Select Case looks(ConstantTable2.ConstantHashValue(0)).GSDesign - ConstantTable2.ConstantHashValue(1)
            Case 0
                looks(ConstantTable2.ConstantHashValue(0)).GSDesign = ConstantTable2.ConstantHashValue(1)
            Case 1
                looks(ConstantTable2.ConstantHashValue(0)).GSDesign = ConstantTable2.ConstantHashValue(7)
            Case 2
                looks(ConstantTable2.ConstantHashValue(0)).GSDesign = ConstantTable2.ConstantHashValue(6)
        End Select

        ' Point count handed to SolveDesign and printed in the summary headings.
        pointCount = CInt(panelObjects(ConstantTable2.ConstantHashValue(1695)).ValueArray(ConstantTable2.ConstantHashValue(0)))
        ' A count below the constant-table minimum is replaced by a default count from the same
        ' table, so zero or negative panel input does not reach SolveDesign.
        If pointCount < ConstantTable2.ConstantHashValue(2) Then
            pointCount = ConstantTable2.ConstantHashValue(541)
        End If
        ' resultSelector decides whether the lower or the upper value of each SolveDesign call
        ' becomes the result, and which footer lines each summary report prints.
        resultSelector = CInt(panelObjects(ConstantTable2.ConstantHashValue(1699)).ValueArray(ConstantTable2.ConstantHashValue(0)))
        ' Five section switches; each one enables one report block near the end of this method
        ' when it differs from the constant-table base entry.
        sectionFlag1 = CInt(panelObjects(ConstantTable2.ConstantHashValue(1703)).ValueArray(ConstantTable2.ConstantHashValue(0)))
        sectionFlag2 = CInt(panelObjects(ConstantTable2.ConstantHashValue(1704)).ValueArray(ConstantTable2.ConstantHashValue(0)))
        sectionFlag3 = CInt(panelObjects(ConstantTable2.ConstantHashValue(1705)).ValueArray(ConstantTable2.ConstantHashValue(0)))
        sectionFlag4 = CInt(panelObjects(ConstantTable2.ConstantHashValue(1706)).ValueArray(ConstantTable2.ConstantHashValue(0)))
        sectionFlag5 = CInt(panelObjects(ConstantTable2.ConstantHashValue(1707)).ValueArray(ConstantTable2.ConstantHashValue(0)))
        ' Sets the hypothesis code and sideCode for the design. Cases 0, 3 and 6 read the
        ' hypothesis from one panel entry and use one side code; cases 2, 5 and 8 read it from a
        ' different panel entry; cases 1, 4 and 7 fix it to the constant-table base entry. Both
        ' values feed every ReadSpendingFunction call below, and a design code outside 0 to 8
        ' leaves them as the caller passed them.
        Select Case looks(ConstantTable2.ConstantHashValue(0)).GSDesign - ConstantTable2.ConstantHashValue(1)
            Case 0
                looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo = CInt(panelObjects(ConstantTable2.ConstantHashValue(670)).ValueArray(ConstantTable2.ConstantHashValue(0)) + ConstantTable2.ConstantHashValue(1))
                sideCode = ConstantTable2.ConstantHashValue(1)
            Case 1
                looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo = ConstantTable2.ConstantHashValue(0)
                sideCode = ConstantTable2.ConstantHashValue(2)
            Case 2
                looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo = CInt(panelObjects(ConstantTable2.ConstantHashValue(1649)).ValueArray(ConstantTable2.ConstantHashValue(0)) + ConstantTable2.ConstantHashValue(1))
                sideCode = ConstantTable2.ConstantHashValue(2)
            Case 3
                looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo = CInt(panelObjects(ConstantTable2.ConstantHashValue(670)).ValueArray(ConstantTable2.ConstantHashValue(0)) + ConstantTable2.ConstantHashValue(1))
                sideCode = ConstantTable2.ConstantHashValue(1)
            Case 4
                looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo = ConstantTable2.ConstantHashValue(0)
                sideCode = ConstantTable2.ConstantHashValue(2)
            Case 5
                looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo = CInt(panelObjects(ConstantTable2.ConstantHashValue(1649)).ValueArray(ConstantTable2.ConstantHashValue(0)) + ConstantTable2.ConstantHashValue(1))
                sideCode = ConstantTable2.ConstantHashValue(2)
            Case 6
                looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo = CInt(panelObjects(ConstantTable2.ConstantHashValue(670)).ValueArray(ConstantTable2.ConstantHashValue(0)) + ConstantTable2.ConstantHashValue(1))
                sideCode = ConstantTable2.ConstantHashValue(1)
            Case 7
                looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo = ConstantTable2.ConstantHashValue(0)
                sideCode = ConstantTable2.ConstantHashValue(2)
            Case 8
                looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo = CInt(panelObjects(ConstantTable2.ConstantHashValue(1649)).ValueArray(ConstantTable2.ConstantHashValue(0)) + ConstantTable2.ConstantHashValue(1))
                sideCode = ConstantTable2.ConstantHashValue(2)
        End Select
        ' Saved copy of the hypothesis: the CopyLooksFor helpers overwrite AlternativeHypo on
        ' their clones, and the clone-back loops in the design cases restore it from this field.
        looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypoHold = looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo
        ' Derives Sides and the hypothesis label from the hypothesis code. Code 0 gets a different
        ' Sides constant from codes 1 and 2, and any other code leaves both fields unset.
        Select Case looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo
            Case 0
                looks(ConstantTable2.ConstantHashValue(0)).Sides = ConstantTable2.ConstantKeyValue(8)
                looks(ConstantTable2.ConstantHashValue(0)).AltHypoStr = StringTable.GetString(1401898)
            Case 1
                looks(ConstantTable2.ConstantHashValue(0)).Sides = ConstantTable2.ConstantKeyValue(0)
                looks(ConstantTable2.ConstantHashValue(0)).AltHypoStr = StringTable.GetString(1401857)
            Case 2
                looks(ConstantTable2.ConstantHashValue(0)).Sides = ConstantTable2.ConstantKeyValue(0)
                looks(ConstantTable2.ConstantHashValue(0)).AltHypoStr = StringTable.GetString(1401971)
        End Select
        ' For three design codes the label is replaced by one shared string, overriding the one
        ' chosen just above, so this block must stay after that Select.
        Select Case looks(ConstantTable2.ConstantHashValue(0)).GSDesign
            Case ConstantTable2.ConstantHashValue(12)
                looks(ConstantTable2.ConstantHashValue(0)).AltHypoStr = StringTable.GetString(1401929)
            Case ConstantTable2.ConstantHashValue(8)
                looks(ConstantTable2.ConstantHashValue(0)).AltHypoStr = StringTable.GetString(1401929)
            Case ConstantTable2.ConstantHashValue(25)
                looks(ConstantTable2.ConstantHashValue(0)).AltHypoStr = StringTable.GetString(1401929)
        End Select
        ' Fills the design-level effect on the template. DeltaDesign is the difference of the two
        ' means, for example 10.5 and 8 give 2.5, and DeltaData starts equal to it.
        With looks(ConstantTable2.ConstantHashValue(0))
            .Mean1Design = mean1
            .Mean2Design = mean2
            .NoninferiorityMargin = margin
            .DeltaDesign = .Mean1Design - .Mean2Design
            .DeltaData = .DeltaDesign
            Dim count1 As Integer = ConstantTable2.ConstantHashValue(0)
            Dim count2 As Integer = ConstantTable2.ConstantHashValue(0)
            ' Scratch arrays sized from a constant-table entry; the parser below fills the second
            ' and third of them.
            Dim values0(ConstantTable2.ConstantHashValue(2) - 1) As Double
            Dim values1(ConstantTable2.ConstantHashValue(2) - 1) As Double
            Dim values2(ConstantTable2.ConstantHashValue(2) - 1) As Double
            Dim text1 As String = ""
            Dim text2 As String = ""
            ' Two free-text lists from the panel are parsed with the same delimiter and limits
            ' into counts and value arrays. The Del array built below holds a single design entry
            ' taken from the means, independent of these parsed counts.
            Dim input1 As String = CStr(panelObjects(ConstantTable2.ConstantHashValue(1987)).ValueArray(ConstantTable2.ConstantHashValue(0)))
            Dim input2 As String = CStr(panelObjects(ConstantTable2.ConstantHashValue(1988)).ValueArray(ConstantTable2.ConstantHashValue(0)))
            DelimitedTextParser.ParseValues(input1, StringTable.GetString(1402000), ConstantTable2.ConstantKeyValue(140), ConstantTable2.ConstantKeyValue(141), count1, values1, text1)
            DelimitedTextParser.ParseValues(input2, StringTable.GetString(1402000), ConstantTable2.ConstantKeyValue(140), ConstantTable2.ConstantKeyValue(141), count2, values2, text2)
            ' Del is allocated with upper bound NumDels, and its entry at the constant-table index
            ' one holds the effect and both means. The boundary calculators write
            ' EffectiveBoundLow, EffectiveBoundUp and AlphaNom into that same entry, which is
            ' where the design cases read their results.
            .iDelRptId = ConstantTable2.ConstantHashValue(1)
            Dim delCount As Integer = count1 * count2
            .NumDels = ConstantTable2.ConstantHashValue(1)
            .Del = New BoundaryCalculator.PowerSpendType(.NumDels) {}
            .Del(ConstantTable2.ConstantHashValue(1)).Delta = .DeltaDesign
            .Del(ConstantTable2.ConstantHashValue(1)).FirstMoment = .Mean1Design
            .Del(ConstantTable2.ConstantHashValue(1)).SecondMoment = .Mean2Design
            .DelDesignFlag = ConstantTable2.ConstantHashValue(1)
        End With
        ' Delta mirrors DeltaDesign once the With block has set it.
        looks(ConstantTable2.ConstantHashValue(0)).Delta = looks(ConstantTable2.ConstantHashValue(0)).DeltaDesign
        ' meanStart and formatWidth are outputs for the caller; the formats above were already
        ' built with the incoming formatWidth.
        meanStart = mean1
        formatWidth = ConstantTable2.ConstantKeyValue(5)
        ' NumStages must be set here, before the spending reads, because ReadSpendingFunction
        ' receives it for each spending record it fills.
        looks(ConstantTable2.ConstantHashValue(0)).NumStages = stageCount
        ' Reads the spending functions each design needs: cases 0 and 1 read only efficacy, case 2
        ' efficacy and harm, cases 3, 4, 6 and 7 efficacy and futility-efficacy, and cases 5 and 8
        ' all four. Efficacy and harm are read against alpha, the futility records against
        ' futilityParam. Cases 6 to 8 pass a different panel entry as the last panel argument of
        ' the efficacy read, and case 8 also of the harm read.
        Select Case looks(ConstantTable2.ConstantHashValue(0)).GSDesign - ConstantTable2.ConstantHashValue(1)
            Case 0
                BoundaryCalculator.ReadSpendingFunction(optionFlag, ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(0), panelObjects(ConstantTable2.ConstantHashValue(1656)), panelObjects(ConstantTable2.ConstantHashValue(1658)), panelObjects(ConstantTable2.ConstantHashValue(1660)), panelObjects(ConstantTable2.ConstantHashValue(1662)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1666)), panelObjects(ConstantTable2.ConstantHashValue(0)), panelObjects(ConstantTable2.ConstantHashValue(0)), panelObjects(ConstantTable2.ConstantHashValue(1664)),
                    looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo, looks(ConstantTable2.ConstantHashValue(0)).NumStages, looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending, sideCode, errorMessage)
            Case 1
                BoundaryCalculator.ReadSpendingFunction(optionFlag, ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(0), panelObjects(ConstantTable2.ConstantHashValue(1656)), panelObjects(ConstantTable2.ConstantHashValue(1658)), panelObjects(ConstantTable2.ConstantHashValue(1660)), panelObjects(ConstantTable2.ConstantHashValue(1662)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1666)), panelObjects(ConstantTable2.ConstantHashValue(0)), panelObjects(ConstantTable2.ConstantHashValue(0)), panelObjects(ConstantTable2.ConstantHashValue(1664)),
                    looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo, looks(ConstantTable2.ConstantHashValue(0)).NumStages, looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending, sideCode, errorMessage)
            Case 2
                BoundaryCalculator.ReadSpendingFunction(optionFlag, ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(0), panelObjects(ConstantTable2.ConstantHashValue(1656)), panelObjects(ConstantTable2.ConstantHashValue(1658)), panelObjects(ConstantTable2.ConstantHashValue(1660)), panelObjects(ConstantTable2.ConstantHashValue(1662)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1666)), panelObjects(ConstantTable2.ConstantHashValue(0)), panelObjects(ConstantTable2.ConstantHashValue(0)), panelObjects(ConstantTable2.ConstantHashValue(1664)),
                    looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo, looks(ConstantTable2.ConstantHashValue(0)).NumStages, looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending, sideCode, errorMessage)
                ' The harm read uses its own block of panel entries and a different record-kind
                ' argument, but the same alpha, hypothesis and stage count as the efficacy read.
                BoundaryCalculator.ReadSpendingFunction(optionFlag, ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1), panelObjects(ConstantTable2.ConstantHashValue(1668)), panelObjects(ConstantTable2.ConstantHashValue(1669)), panelObjects(ConstantTable2.ConstantHashValue(1670)), panelObjects(ConstantTable2.ConstantHashValue(1671)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1673)), panelObjects(ConstantTable2.ConstantHashValue(0)), panelObjects(ConstantTable2.ConstantHashValue(0)), panelObjects(ConstantTable2.ConstantHashValue(1672)),
                    looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo, looks(ConstantTable2.ConstantHashValue(0)).NumStages, looks(ConstantTable2.ConstantHashValue(0)).BoundaryHarmSpending, sideCode, errorMessage)
            Case 3
                ' futilityParam is read just before the futility calls that use it; it is
                ' normalized from the same panel entry stored later as betaValue.
                futilityParam = NumericHelpers.GetNumberNormalized(panelObjects(ConstantTable2.ConstantHashValue(1675)).ValueArray(ConstantTable2.ConstantHashValue(0)))
                BoundaryCalculator.ReadSpendingFunction(optionFlag, ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(0), panelObjects(ConstantTable2.ConstantHashValue(1656)), panelObjects(ConstantTable2.ConstantHashValue(1658)), panelObjects(ConstantTable2.ConstantHashValue(1660)), panelObjects(ConstantTable2.ConstantHashValue(1662)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1666)), panelObjects(ConstantTable2.ConstantHashValue(0)), panelObjects(ConstantTable2.ConstantHashValue(0)), panelObjects(ConstantTable2.ConstantHashValue(1664)),
                    looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo, looks(ConstantTable2.ConstantHashValue(0)).NumStages, looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending, sideCode, errorMessage)
                ' The futility-efficacy read passes a different mode pair and two extra panel
                ' entries that the efficacy reads fill with the panel base entry.
                BoundaryCalculator.ReadSpendingFunction(optionFlag, ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(2), panelObjects(ConstantTable2.ConstantHashValue(1676)), panelObjects(ConstantTable2.ConstantHashValue(1678)), panelObjects(ConstantTable2.ConstantHashValue(1679)), panelObjects(ConstantTable2.ConstantHashValue(1680)), futilityParam, panelObjects(ConstantTable2.ConstantHashValue(1682)), panelObjects(ConstantTable2.ConstantHashValue(1683)), panelObjects(ConstantTable2.ConstantHashValue(1692)), panelObjects(ConstantTable2.ConstantHashValue(1681)),
                    looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo, looks(ConstantTable2.ConstantHashValue(0)).NumStages, looks(ConstantTable2.ConstantHashValue(0)).BoundaryFutilityEfficacySpending, sideCode, errorMessage)
            Case 4
                futilityParam = NumericHelpers.GetNumberNormalized(panelObjects(ConstantTable2.ConstantHashValue(1675)).ValueArray(ConstantTable2.ConstantHashValue(0)))
                BoundaryCalculator.ReadSpendingFunction(optionFlag, ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(0), panelObjects(ConstantTable2.ConstantHashValue(1656)), panelObjects(ConstantTable2.ConstantHashValue(1658)), panelObjects(ConstantTable2.ConstantHashValue(1660)), panelObjects(ConstantTable2.ConstantHashValue(1662)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1666)), panelObjects(ConstantTable2.ConstantHashValue(0)), panelObjects(ConstantTable2.ConstantHashValue(0)), panelObjects(ConstantTable2.ConstantHashValue(1664)),
                    looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo, looks(ConstantTable2.ConstantHashValue(0)).NumStages, looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending, sideCode, errorMessage)
                BoundaryCalculator.ReadSpendingFunction(optionFlag, ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(2), panelObjects(ConstantTable2.ConstantHashValue(1676)), panelObjects(ConstantTable2.ConstantHashValue(1678)), panelObjects(ConstantTable2.ConstantHashValue(1679)), panelObjects(ConstantTable2.ConstantHashValue(1680)), futilityParam, panelObjects(ConstantTable2.ConstantHashValue(1682)), panelObjects(ConstantTable2.ConstantHashValue(1683)), panelObjects(ConstantTable2.ConstantHashValue(1692)), panelObjects(ConstantTable2.ConstantHashValue(1681)),
                    looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo, looks(ConstantTable2.ConstantHashValue(0)).NumStages, looks(ConstantTable2.ConstantHashValue(0)).BoundaryFutilityEfficacySpending, sideCode, errorMessage)
            Case 5
                futilityParam = NumericHelpers.GetNumberNormalized(panelObjects(ConstantTable2.ConstantHashValue(1675)).ValueArray(ConstantTable2.ConstantHashValue(0)))
                BoundaryCalculator.ReadSpendingFunction(optionFlag, ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(0), panelObjects(ConstantTable2.ConstantHashValue(1656)), panelObjects(ConstantTable2.ConstantHashValue(1658)), panelObjects(ConstantTable2.ConstantHashValue(1660)), panelObjects(ConstantTable2.ConstantHashValue(1662)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1666)), panelObjects(ConstantTable2.ConstantHashValue(0)), panelObjects(ConstantTable2.ConstantHashValue(0)), panelObjects(ConstantTable2.ConstantHashValue(1664)),
                    looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo, looks(ConstantTable2.ConstantHashValue(0)).NumStages, looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending, sideCode, errorMessage)
                BoundaryCalculator.ReadSpendingFunction(optionFlag, ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1), panelObjects(ConstantTable2.ConstantHashValue(1668)), panelObjects(ConstantTable2.ConstantHashValue(1669)), panelObjects(ConstantTable2.ConstantHashValue(1670)), panelObjects(ConstantTable2.ConstantHashValue(1671)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1673)), panelObjects(ConstantTable2.ConstantHashValue(0)), panelObjects(ConstantTable2.ConstantHashValue(0)), panelObjects(ConstantTable2.ConstantHashValue(1672)),
                    looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo, looks(ConstantTable2.ConstantHashValue(0)).NumStages, looks(ConstantTable2.ConstantHashValue(0)).BoundaryHarmSpending, sideCode, errorMessage)
                BoundaryCalculator.ReadSpendingFunction(optionFlag, ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(2), panelObjects(ConstantTable2.ConstantHashValue(1676)), panelObjects(ConstantTable2.ConstantHashValue(1678)), panelObjects(ConstantTable2.ConstantHashValue(1679)), panelObjects(ConstantTable2.ConstantHashValue(1680)), futilityParam, panelObjects(ConstantTable2.ConstantHashValue(1682)), panelObjects(ConstantTable2.ConstantHashValue(1683)), panelObjects(ConstantTable2.ConstantHashValue(1692)), panelObjects(ConstantTable2.ConstantHashValue(1681)),
                    looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo, looks(ConstantTable2.ConstantHashValue(0)).NumStages, looks(ConstantTable2.ConstantHashValue(0)).BoundaryFutilityEfficacySpending, sideCode, errorMessage)
                ' The futility-harm read shares the extra panel entry with the futility-efficacy
                ' read but takes its other settings from a separate block.
                BoundaryCalculator.ReadSpendingFunction(optionFlag, ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(12), panelObjects(ConstantTable2.ConstantHashValue(1685)), panelObjects(ConstantTable2.ConstantHashValue(1686)), panelObjects(ConstantTable2.ConstantHashValue(1687)), panelObjects(ConstantTable2.ConstantHashValue(1688)), futilityParam, panelObjects(ConstantTable2.ConstantHashValue(1690)), panelObjects(ConstantTable2.ConstantHashValue(1691)), panelObjects(ConstantTable2.ConstantHashValue(1692)), panelObjects(ConstantTable2.ConstantHashValue(1689)),
                    looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo, looks(ConstantTable2.ConstantHashValue(0)).NumStages, looks(ConstantTable2.ConstantHashValue(0)).BoundaryFutilityHarmSpending, sideCode, errorMessage)
            Case 6
                futilityParam = NumericHelpers.GetNumberNormalized(panelObjects(ConstantTable2.ConstantHashValue(1675)).ValueArray(ConstantTable2.ConstantHashValue(0)))
                BoundaryCalculator.ReadSpendingFunction(optionFlag, ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(0), panelObjects(ConstantTable2.ConstantHashValue(1656)), panelObjects(ConstantTable2.ConstantHashValue(1658)), panelObjects(ConstantTable2.ConstantHashValue(1660)), panelObjects(ConstantTable2.ConstantHashValue(1662)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1666)), panelObjects(ConstantTable2.ConstantHashValue(0)), panelObjects(ConstantTable2.ConstantHashValue(0)), panelObjects(ConstantTable2.ConstantHashValue(1681)),
                    looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo, looks(ConstantTable2.ConstantHashValue(0)).NumStages, looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending, sideCode, errorMessage)
                BoundaryCalculator.ReadSpendingFunction(optionFlag, ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(2), panelObjects(ConstantTable2.ConstantHashValue(1676)), panelObjects(ConstantTable2.ConstantHashValue(1678)), panelObjects(ConstantTable2.ConstantHashValue(1679)), panelObjects(ConstantTable2.ConstantHashValue(1680)), futilityParam, panelObjects(ConstantTable2.ConstantHashValue(1682)), panelObjects(ConstantTable2.ConstantHashValue(1683)), panelObjects(ConstantTable2.ConstantHashValue(1692)), panelObjects(ConstantTable2.ConstantHashValue(1681)),
                    looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo, looks(ConstantTable2.ConstantHashValue(0)).NumStages, looks(ConstantTable2.ConstantHashValue(0)).BoundaryFutilityEfficacySpending, sideCode, errorMessage)
            Case 7
                futilityParam = NumericHelpers.GetNumberNormalized(panelObjects(ConstantTable2.ConstantHashValue(1675)).ValueArray(ConstantTable2.ConstantHashValue(0)))
                BoundaryCalculator.ReadSpendingFunction(optionFlag, ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(0), panelObjects(ConstantTable2.ConstantHashValue(1656)), panelObjects(ConstantTable2.ConstantHashValue(1658)), panelObjects(ConstantTable2.ConstantHashValue(1660)), panelObjects(ConstantTable2.ConstantHashValue(1662)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1666)), panelObjects(ConstantTable2.ConstantHashValue(0)), panelObjects(ConstantTable2.ConstantHashValue(0)), panelObjects(ConstantTable2.ConstantHashValue(1681)),
                    looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo, looks(ConstantTable2.ConstantHashValue(0)).NumStages, looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending, sideCode, errorMessage)
                BoundaryCalculator.ReadSpendingFunction(optionFlag, ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(2), panelObjects(ConstantTable2.ConstantHashValue(1676)), panelObjects(ConstantTable2.ConstantHashValue(1678)), panelObjects(ConstantTable2.ConstantHashValue(1679)), panelObjects(ConstantTable2.ConstantHashValue(1680)), futilityParam, panelObjects(ConstantTable2.ConstantHashValue(1682)), panelObjects(ConstantTable2.ConstantHashValue(1683)), panelObjects(ConstantTable2.ConstantHashValue(1692)), panelObjects(ConstantTable2.ConstantHashValue(1681)),
                    looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo, looks(ConstantTable2.ConstantHashValue(0)).NumStages, looks(ConstantTable2.ConstantHashValue(0)).BoundaryFutilityEfficacySpending, sideCode, errorMessage)
            Case 8
                futilityParam = NumericHelpers.GetNumberNormalized(panelObjects(ConstantTable2.ConstantHashValue(1675)).ValueArray(ConstantTable2.ConstantHashValue(0)))
                BoundaryCalculator.ReadSpendingFunction(optionFlag, ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(0), panelObjects(ConstantTable2.ConstantHashValue(1656)), panelObjects(ConstantTable2.ConstantHashValue(1658)), panelObjects(ConstantTable2.ConstantHashValue(1660)), panelObjects(ConstantTable2.ConstantHashValue(1662)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1666)), panelObjects(ConstantTable2.ConstantHashValue(0)), panelObjects(ConstantTable2.ConstantHashValue(0)), panelObjects(ConstantTable2.ConstantHashValue(1681)),
                    looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo, looks(ConstantTable2.ConstantHashValue(0)).NumStages, looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending, sideCode, errorMessage)
                BoundaryCalculator.ReadSpendingFunction(optionFlag, ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1), panelObjects(ConstantTable2.ConstantHashValue(1668)), panelObjects(ConstantTable2.ConstantHashValue(1669)), panelObjects(ConstantTable2.ConstantHashValue(1670)), panelObjects(ConstantTable2.ConstantHashValue(1671)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1673)), panelObjects(ConstantTable2.ConstantHashValue(0)), panelObjects(ConstantTable2.ConstantHashValue(0)), panelObjects(ConstantTable2.ConstantHashValue(1689)),
                    looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo, looks(ConstantTable2.ConstantHashValue(0)).NumStages, looks(ConstantTable2.ConstantHashValue(0)).BoundaryHarmSpending, sideCode, errorMessage)
                BoundaryCalculator.ReadSpendingFunction(optionFlag, ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(2), panelObjects(ConstantTable2.ConstantHashValue(1676)), panelObjects(ConstantTable2.ConstantHashValue(1678)), panelObjects(ConstantTable2.ConstantHashValue(1679)), panelObjects(ConstantTable2.ConstantHashValue(1680)), futilityParam, panelObjects(ConstantTable2.ConstantHashValue(1682)), panelObjects(ConstantTable2.ConstantHashValue(1683)), panelObjects(ConstantTable2.ConstantHashValue(1692)), panelObjects(ConstantTable2.ConstantHashValue(1681)),
                    looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo, looks(ConstantTable2.ConstantHashValue(0)).NumStages, looks(ConstantTable2.ConstantHashValue(0)).BoundaryFutilityEfficacySpending, sideCode, errorMessage)
                BoundaryCalculator.ReadSpendingFunction(optionFlag, ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(12), panelObjects(ConstantTable2.ConstantHashValue(1685)), panelObjects(ConstantTable2.ConstantHashValue(1686)), panelObjects(ConstantTable2.ConstantHashValue(1687)), panelObjects(ConstantTable2.ConstantHashValue(1688)), futilityParam, panelObjects(ConstantTable2.ConstantHashValue(1690)), panelObjects(ConstantTable2.ConstantHashValue(1691)), panelObjects(ConstantTable2.ConstantHashValue(1692)), panelObjects(ConstantTable2.ConstantHashValue(1689)),
                    looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo, looks(ConstantTable2.ConstantHashValue(0)).NumStages, looks(ConstantTable2.ConstantHashValue(0)).BoundaryFutilityHarmSpending, sideCode, errorMessage)
        End Select
        ' errorMessage is checked once, after all reads for the chosen case, so a non-empty
        ' message left by them stops the analysis before any boundary work.
        If errorMessage > "" Then
            Exit Sub
        End If
        ' FuncID and FuncParm are set again from the panel after ReadSpendingFunction, so these
        ' values are the ones the calculators and reports see. FuncParm defaults to a
        ' constant-table value, and only FuncID 0 and the FuncID equal to a constant-table entry
        ' take a panel parameter, each from a different panel entry.
        looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.FuncID = CInt(panelObjects(ConstantTable2.ConstantHashValue(1656)).ValueArray(ConstantTable2.ConstantHashValue(0)))
        looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.FuncParm = ConstantTable2.ConstantKeyValue(5)
        Select Case looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.FuncID
            Case 0
                looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.FuncParm = NumericHelpers.GetNumberNormalized(panelObjects(ConstantTable2.ConstantHashValue(1658)).ValueArray(ConstantTable2.ConstantHashValue(0)))
            Case ConstantTable2.ConstantHashValue(8)
                looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.FuncParm = NumericHelpers.GetNumberNormalized(panelObjects(ConstantTable2.ConstantHashValue(1660)).ValueArray(ConstantTable2.ConstantHashValue(0)))
        End Select
        ' Builds the display name of the efficacy spending function; IDs 6 and 0 place FuncParm
        ' between two strings, while ID 7 and any unlisted ID leave the name unchanged.
        Select Case looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.FuncID
            Case 3
                looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.Name = StringTable.GetString(1402089)
            Case 4
                looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.Name = StringTable.GetString(1402064)
            Case 5
                looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.Name = StringTable.GetString(1402052)
            Case 6
                looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.Name = StringTable.GetString(1402166) & looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.FuncParm.ToString() & StringTable.GetString(1402150)
            Case 0
                looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.Name = StringTable.GetString(1402143) & looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.FuncParm.ToString() & StringTable.GetString(1402150)
            Case 1
                looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.Name = StringTable.GetString(1402185)
            Case 2
                looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.Name = StringTable.GetString(1402481)
            Case 7
        End Select
        ' InitialK comes from the panel; GetNumberNormalized yields a Double and CInt rounds it to
        ' the nearest integer, with halves going to the even neighbour.
        looks(ConstantTable2.ConstantHashValue(0)).InitialK = CInt(NumericHelpers.GetNumberNormalized(panelObjects(ConstantTable2.ConstantHashValue(1989)).ValueArray(ConstantTable2.ConstantHashValue(0))))

        ' alphaValue and betaValue are outputs used by the information and plot reports. Each is
        ' stored twice on the template: the Test fields are divided or replaced on cloned looks,
        ' and the Hold fields restore them after each clone-back.
        alphaValue = alpha
        betaValue = NumericHelpers.GetNumberNormalized(panelObjects(ConstantTable2.ConstantHashValue(1675)).ValueArray(ConstantTable2.ConstantHashValue(0)))
        looks(ConstantTable2.ConstantHashValue(0)).TestAlpha = alphaValue
        looks(ConstantTable2.ConstantHashValue(0)).TestAlphaHold = alphaValue
        looks(ConstantTable2.ConstantHashValue(0)).TestBeta = betaValue
        looks(ConstantTable2.ConstantHashValue(0)).TestBetaHold = betaValue
        ' Per-stage arrays use index 0 for the design value and the remaining slots for stages;
        ' New Double(stageCount) creates stageCount plus one zeroed slots.
        looks(ConstantTable2.ConstantHashValue(0)).Sig1K = New Double(stageCount) {}
        looks(ConstantTable2.ConstantHashValue(0)).Sig2K = New Double(stageCount) {}
        looks(ConstantTable2.ConstantHashValue(0)).Sig1Stg = New Double(stageCount) {}
        looks(ConstantTable2.ConstantHashValue(0)).Sig2Stg = New Double(stageCount) {}
        looks(ConstantTable2.ConstantHashValue(0)).Sig1KIn = New String(stageCount) {}
        looks(ConstantTable2.ConstantHashValue(0)).Sig2KIn = New String(stageCount) {}
        looks(ConstantTable2.ConstantHashValue(0)).Sig1StgIn = New String(stageCount) {}
        looks(ConstantTable2.ConstantHashValue(0)).Sig2StgIn = New String(stageCount) {}
        looks(ConstantTable2.ConstantHashValue(0)).Sample1Size = New Double(stageCount) {}
        looks(ConstantTable2.ConstantHashValue(0)).Sample2Size = New Double(stageCount) {}
        looks(ConstantTable2.ConstantHashValue(0)).N1In = New Double(stageCount) {}
        looks(ConstantTable2.ConstantHashValue(0)).N2In = New Double(stageCount) {}
        ' Both groups get their full sample sizes at index 0 and at the final stage;
        ' ComputeInformation later overwrites each stage entry with the full size times that
        ' stage's proportion.
        looks(ConstantTable2.ConstantHashValue(0)).Sample1Size(ConstantTable2.ConstantHashValue(0)) = n1
        looks(ConstantTable2.ConstantHashValue(0)).Sample2Size(ConstantTable2.ConstantHashValue(0)) = n2
        looks(ConstantTable2.ConstantHashValue(0)).Sample1Size(stageCount) = looks(ConstantTable2.ConstantHashValue(0)).Sample1Size(ConstantTable2.ConstantHashValue(0))
        looks(ConstantTable2.ConstantHashValue(0)).Sample2Size(stageCount) = looks(ConstantTable2.ConstantHashValue(0)).Sample2Size(ConstantTable2.ConstantHashValue(0))
        ' gsMeans arrays must exist before the sigma writes below; its Sigma1 and Sigma2 at index
        ' 0 are the values printed in the summary headings.
        gsMeans.AllocateArrays()
        ' Base sigmas go into index 0; FillStageSigmas copies them to the stage slots before
        ' ComputeInformation reads them.
        looks(ConstantTable2.ConstantHashValue(0)).Sig1K(ConstantTable2.ConstantHashValue(0)) = sigma1
        looks(ConstantTable2.ConstantHashValue(0)).Sig2K(ConstantTable2.ConstantHashValue(0)) = sigma2
        gsMeans.Sigma1(ConstantTable2.ConstantHashValue(0)) = sigma1
        gsMeans.Sigma2(ConstantTable2.ConstantHashValue(0)) = sigma2
        ' InfoPropsAct starts as zeros; a spacing choice that matches neither tested value leaves
        ' it that way, so ComputeInformation then gives every stage zero sample size and zero
        ' information.
        looks(ConstantTable2.ConstantHashValue(0)).InfoVal = New Double(stageCount) {}
        looks(ConstantTable2.ConstantHashValue(0)).InfoPropsAct = New Double(stageCount) {}
        infoSpec = panelObjects(ConstantTable2.ConstantHashValue(1639)).ValueArray(ConstantTable2.ConstantHashValue(0))
        ' Equal spacing: stage k of K gets k / K, and VB's / operator gives a Double, so with four
        ' stages stage 2 gets 0.5 rather than integer zero. The final stage is set to a
        ' constant-table value rather than computed.
        If infoSpec = ConstantTable2.ConstantHashValue(0) Then
            For stage = ConstantTable2.ConstantHashValue(1) To stageCount - ConstantTable2.ConstantHashValue(1)
                looks(ConstantTable2.ConstantHashValue(0)).InfoPropsAct(stage) = stage / stageCount
            Next
            looks(ConstantTable2.ConstantHashValue(0)).InfoPropsAct(stageCount) = ConstantTable2.ConstantKeyValue(0)
        ElseIf infoSpec = ConstantTable2.ConstantHashValue(1) Then
            Dim status As Integer = ConstantTable2.ConstantHashValue(0)
            BoundaryCalculator.NormalizeValues(stageCount, Trim(CStr(panelObjects(ConstantTable2.ConstantHashValue(1641)).ValueArray(ConstantTable2.ConstantHashValue(0)))), looks(ConstantTable2.ConstantHashValue(0)).InfoPropsAct, status)
            If status = ConstantTable2.ConstantHashValue(1) Then
                errorMessage = StringTable.GetString(1402445)
                Exit Sub
            End If
            If status = ConstantTable2.ConstantHashValue(2) Then
                errorMessage = StringTable.GetString(1402512)
                Exit Sub
            End If
            If status = ConstantTable2.ConstantHashValue(12) Then
                errorMessage = StringTable.GetString(1402593)
                Exit Sub
            End If
        End If
        ' numStages copies the template stage count for the calculator calls, SolveDesign and the
        ' reports, which take it as a separate argument.
        numStages = looks(ConstantTable2.ConstantHashValue(0)).NumStages
        ' Sigmas must be spread to the stages before ComputeInformation, which reads the per-stage
        ' sigmas to compute maximum information.
        FillStageSigmas(looks(ConstantTable2.ConstantHashValue(0)))
        ' lookStart and lookEnd are both the template index, so each lookIndex loop below handles
        ' only the template look; the stage looks change only through the copies and clone-backs.
        lookStart = ConstantTable2.ConstantHashValue(0)
        lookEnd = lookStart
        ' Derives stage sample sizes and information from the proportions; it needs InfoPropsAct,
        ' both full sample sizes and the stage sigmas already in place.
        ComputeInformation(looks(ConstantTable2.ConstantHashValue(0)))
        ' Copies the template's design settings into each stage look. CopyLookDesign also
        ' allocates spending arrays on the template each time, and the NominalLevel and LowBoundZ
        ' allocations just below come after all those calls.
        For stage = ConstantTable2.ConstantHashValue(1) To looks(ConstantTable2.ConstantHashValue(0)).NumStages
            CopyLookDesign(looks(ConstantTable2.ConstantHashValue(0)), looks(stage))
        Next
        ' Gives the template fresh NominalLevel and LowBoundZ arrays for all four spending
        ' records, each sized NumStages plus one, so the design cases can write per-stage values
        ' by stage index.
        For lookIndex = ConstantTable2.ConstantHashValue(0) To lookEnd
            looks(lookIndex).BoundaryEfficacySpending.NominalLevel = New Double(looks(lookIndex).NumStages) {}
            looks(lookIndex).BoundaryEfficacySpending.LowBoundZ = New Double(looks(lookIndex).NumStages) {}
            looks(lookIndex).BoundaryHarmSpending.NominalLevel = New Double(looks(lookIndex).NumStages) {}
            looks(lookIndex).BoundaryHarmSpending.LowBoundZ = New Double(looks(lookIndex).NumStages) {}
            looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel = New Double(looks(lookIndex).NumStages) {}
            looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ = New Double(looks(lookIndex).NumStages) {}
            looks(lookIndex).BoundaryFutilityHarmSpending.NominalLevel = New Double(looks(lookIndex).NumStages) {}
            looks(lookIndex).BoundaryFutilityHarmSpending.LowBoundZ = New Double(looks(lookIndex).NumStages) {}
        Next
        ' Computes the stage boundaries for the selected design and stores them in the template's
        ' spending records. Each case works on cloned look arrays, so the calculators can change
        ' Sides, TestAlpha and the hypothesis without touching looks; the multi-boundary cases
        ' then replace looks with clones of the efficacy array.
        Select Case looks(ConstantTable2.ConstantHashValue(0)).GSDesign - ConstantTable2.ConstantHashValue(1)
            Case 0
                ' Single-boundary case: a plain clone goes to BuildStageBoundaries and the whole
                ' array is copied back, then the Del entry's effective bounds and nominal levels
                ' become the efficacy spending values for each stage.
                Dim workLooks As BoundaryCalculator.LookType() = New BoundaryCalculator.LookType(numStages + ConstantTable2.ConstantHashValue(1)) {}
                CopyLooks(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(0), looks, workLooks)
                BoundaryCalculator.BuildStageBoundaries(workLooks, panel)
                CopyLooks(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(0), workLooks, looks)
                For lookIndex = ConstantTable2.ConstantHashValue(0) To lookEnd
                    For stage = ConstantTable2.ConstantHashValue(1) To looks(lookIndex).NumStages
                        looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage) = looks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage)
                        looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage) = looks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundUp(stage)
                        looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = looks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).AlphaNom(stage)
                    Next
                Next
            ' Same clone-and-build as case 0, but the stage loop also covers index 0, the same
            ' effective lower bound goes to both the efficacy and harm records, and the nominal
            ' level is divided by the constant that case 2 stores in Sides.
            Case 1
                Dim workLooks As BoundaryCalculator.LookType() = New BoundaryCalculator.LookType(numStages + ConstantTable2.ConstantHashValue(1)) {}
                CopyLooks(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(0), looks, workLooks)
                BoundaryCalculator.BuildStageBoundaries(workLooks, panel)
                CopyLooks(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(0), workLooks, looks)
                For lookIndex = ConstantTable2.ConstantHashValue(0) To lookEnd
                    For stage = ConstantTable2.ConstantHashValue(0) To looks(lookIndex).NumStages
                        looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage) = looks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage)
                        looks(lookIndex).BoundaryHarmSpending.LowBoundZ(stage) = looks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage)
                        looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage) = looks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundUp(stage)
                        looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = looks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).AlphaNom(stage) / ConstantTable2.ConstantKeyValue(8)
                        ' ComputeTotalSpentCumulativeAt gets the same record as source and target,
                        ' so the stage total is updated in place after that stage's bounds and
                        ' nominal level are written.
                        BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, looks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                    Next
                Next
            Case 2
                ' Efficacy and harm get separate one-sided clones with TestAlpha divided by the
                ' constant passed here. The harm clone carries the harm spending function in its
                ' efficacy slot, so one BuildStageBoundaries call per clone yields both bounds.
                Dim efficacyLooks As BoundaryCalculator.LookType() = New BoundaryCalculator.LookType(numStages + ConstantTable2.ConstantHashValue(1)) {}
                Dim harmLooks As BoundaryCalculator.LookType() = New BoundaryCalculator.LookType(numStages + ConstantTable2.ConstantHashValue(1)) {}
                CopyLooksForEfficacy(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(8), looks, efficacyLooks)
                CopyLooksForHarm(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(8), looks, harmLooks)
                BoundaryCalculator.BuildStageBoundaries(efficacyLooks, panel)
                BoundaryCalculator.BuildStageBoundaries(harmLooks, panel)
                ' The efficacy clones replace the looks, then the saved hypothesis, alpha and beta
                ' are restored and Sides is set for the combined design, undoing the one-sided
                ' settings the copy helpers imposed.
                For copyIndex As Integer = ConstantTable2.ConstantHashValue(0) To numStages + ConstantTable2.ConstantHashValue(1)
                    looks(copyIndex) = DirectCast(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    looks(copyIndex).Sides = ConstantTable2.ConstantKeyValue(8)
                Next
                For lookIndex = ConstantTable2.ConstantHashValue(0) To lookEnd
                    For stage = ConstantTable2.ConstantHashValue(1) To looks(lookIndex).NumStages
                        ' TestDirection decides which side each bound takes. For direction 0 the
                        ' efficacy clone's upper bound becomes the efficacy lower bound and the
                        ' harm clone's upper bound the harm upper bound; direction 1 mirrors this.
                        ' With optionFlag zero, a clone bound of 2.24 is stored as -2.24; with any
                        ' other value it is stored as 2.24.
                        Select Case looks(lookIndex).BoundaryEfficacySpending.TestDirection
                            Case 0
                                If optionFlag = 0 Then
                                    looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage) = -efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundUp(stage)
                                Else
                                    looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage) = efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundUp(stage)
                                End If
                                looks(lookIndex).BoundaryHarmSpending.HighBoundZ(stage) = harmLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundUp(stage)
                                ' Cumulative spending is copied from each clone's efficacy slot
                                ' into the matching record, low side for the bound stored as lower
                                ' and high side for the bound stored as upper.
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, harmLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryHarmSpending)
                                ' SumSpending writes the combined stage amount of the two records
                                ' into the record given as last argument, here the efficacy
                                ' record.
                                BoundaryCalculator.SumSpending(stage, looks(lookIndex).BoundaryHarmSpending, looks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                            Case ConstantTable2.ConstantHashValue(1)
                                looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage) = efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundUp(stage)
                                If optionFlag = 0 Then
                                    looks(lookIndex).BoundaryHarmSpending.LowBoundZ(stage) = -harmLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundUp(stage)
                                Else
                                    looks(lookIndex).BoundaryHarmSpending.LowBoundZ(stage) = harmLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundUp(stage)
                                End If
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, harmLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryHarmSpending)
                                BoundaryCalculator.SumSpending(stage, looks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryHarmSpending, looks(lookIndex).BoundaryEfficacySpending)
                        End Select
                        ' Nominal levels come straight from each clone's AlphaNom at this stage,
                        ' whatever the direction.
                        looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).AlphaNom(stage)
                        looks(lookIndex).BoundaryHarmSpending.NominalLevel(stage) = harmLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).AlphaNom(stage)
                    Next
                Next
            ' Efficacy with futility: both clones go to ComputeSpendingTables together with
            ' addedStages, which is zeroed first and not incremented in this case.
            Case 3
                Dim efficacyLooks As BoundaryCalculator.LookType() = New BoundaryCalculator.LookType(numStages + ConstantTable2.ConstantHashValue(1)) {}
                Dim futilityLooks As BoundaryCalculator.LookType() = New BoundaryCalculator.LookType(numStages + ConstantTable2.ConstantHashValue(1)) {}
                CopyLooksForEfficacy(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(0), looks, efficacyLooks)
                CopyLooksForFutilityEfficacy(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(0), looks, futilityLooks)
                ' addedStages has one slot per stage index from 0 to NumStages; the overlap scans
                ' in later cases index it by lookIndex, which stays at the template index here.
                addedStages = New Integer(looks(ConstantTable2.ConstantHashValue(0)).NumStages) {}
                For stageIndex = ConstantTable2.ConstantHashValue(0) To looks(ConstantTable2.ConstantHashValue(0)).NumStages
                    addedStages(stageIndex) = ConstantTable2.ConstantHashValue(0)
                Next
                BoundaryCalculator.ComputeSpendingTables(ConstantTable2.ConstantHashValue(1), efficacyLooks, futilityLooks, addedStages, panel)
                For copyIndex As Integer = ConstantTable2.ConstantHashValue(0) To numStages + ConstantTable2.ConstantHashValue(1)
                    looks(copyIndex) = DirectCast(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    ' Sides is set to the same constant given to the copy helpers for this case.
                    looks(copyIndex).Sides = ConstantTable2.ConstantKeyValue(0)
                Next
                For lookIndex = ConstantTable2.ConstantHashValue(0) To lookEnd
                    For stage = ConstantTable2.ConstantHashValue(1) To looks(lookIndex).NumStages
                        ' Both bounds come from the efficacy clone's Del entry: for direction 0
                        ' the upper and lower effective bounds are negated into the efficacy lower
                        ' and futility upper bounds, for direction 1 they are used as they are.
                        ' Spending comes from the efficacy and futility clones respectively.
                        Select Case looks(lookIndex).BoundaryEfficacySpending.TestDirection
                            Case 0
                                looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage) = -efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundUp(stage)
                                looks(lookIndex).BoundaryFutilityEfficacySpending.HighBoundZ(stage) = -efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                                ' Nominal levels are the normal tail beyond each stored bound: the
                                ' CDF itself for direction 0, so a bound of -1.96 gives about
                                ' 0.025, and for direction 1 its complement against a
                                ' constant-table value.
                                looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage))
                                looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryFutilityEfficacySpending.HighBoundZ(stage))
                            Case ConstantTable2.ConstantHashValue(1)
                                looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage) = efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundUp(stage)
                                looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ(stage) = efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                                looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage))
                                looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ(stage))
                        End Select
                    Next
                Next
            ' Two-sided efficacy with futility, with clones split by the two-sided constant.
            Case 4
                Dim efficacyLooks As BoundaryCalculator.LookType() = New BoundaryCalculator.LookType(numStages + ConstantTable2.ConstantHashValue(1)) {}
                Dim futilityLooks As BoundaryCalculator.LookType() = New BoundaryCalculator.LookType(numStages + ConstantTable2.ConstantHashValue(1)) {}
                CopyLooksForEfficacy(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(8), looks, efficacyLooks)
                CopyLooksForFutilityEfficacy(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(8), looks, futilityLooks)
                addedStages = New Integer(looks(ConstantTable2.ConstantHashValue(0)).NumStages) {}
                For stageIndex = ConstantTable2.ConstantHashValue(0) To looks(ConstantTable2.ConstantHashValue(0)).NumStages
                    addedStages(stageIndex) = ConstantTable2.ConstantHashValue(0)
                Next
                ' When KeepOverlapped is zero on the futility clone, the tables are recomputed
                ' stage by stage. While the efficacy clone's effective lower bound at a scanned
                ' stage is below a constant-table threshold, addedStages for the look grows by one
                ' and ComputeSpendingTables runs again; the first stage that fails the test ends
                ' the scan. The scan stops short of NumStages by a constant-table entry.
                If futilityLooks(ConstantTable2.ConstantHashValue(0)).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    BoundaryCalculator.ComputeSpendingTables(ConstantTable2.ConstantHashValue(1), efficacyLooks, futilityLooks, addedStages, panel)
                    For lookIndex = ConstantTable2.ConstantHashValue(0) To lookEnd
                        ' If the test passes at the first two stages scanned and fails at the
                        ' third, two extra recomputations run and addedStages(0) ends two higher
                        ' than it started.
                        For stageIndex = ConstantTable2.ConstantHashValue(1) To looks(ConstantTable2.ConstantHashValue(0)).NumStages - ConstantTable2.ConstantHashValue(1)
                            If Not (efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stageIndex) < ConstantTable2.ConstantKeyValue(5)) Then
                                Exit For
                            End If
                            addedStages(lookIndex) += ConstantTable2.ConstantHashValue(1)
                            BoundaryCalculator.ComputeSpendingTables(ConstantTable2.ConstantHashValue(1), efficacyLooks, futilityLooks, addedStages, panel)
                        Next
                    Next
                Else
                    ' With KeepOverlapped nonzero, the tables are computed once with every
                    ' addedStages entry at its zeroed start.
                    BoundaryCalculator.ComputeSpendingTables(ConstantTable2.ConstantHashValue(1), efficacyLooks, futilityLooks, addedStages, panel)
                End If
                For copyIndex As Integer = ConstantTable2.ConstantHashValue(0) To numStages + ConstantTable2.ConstantHashValue(1)
                    looks(copyIndex) = DirectCast(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    looks(copyIndex).Sides = ConstantTable2.ConstantKeyValue(8)
                Next
                ' Mirrors the efficacy clone's bounds onto both sides: the upper and lower
                ' effective bounds become the efficacy upper and futility lower bounds, and their
                ' negatives the harm lower and futility-harm upper bounds.
                For lookIndex = ConstantTable2.ConstantHashValue(0) To lookEnd
                    For stage = ConstantTable2.ConstantHashValue(1) To looks(lookIndex).NumStages
                        looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage) = efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundUp(stage)
                        looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ(stage) = efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage)
                        looks(lookIndex).BoundaryHarmSpending.LowBoundZ(stage) = -efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundUp(stage)
                        looks(lookIndex).BoundaryFutilityHarmSpending.HighBoundZ(stage) = -efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage)
                        ' Cumulative totals come from ComputeTotalSpentCumulativeAt on each
                        ' clone's efficacy slot; the futility nominal level is the tail above the
                        ' lower bound, taken as a constant-table value minus its CDF.
                        BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                        BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                        looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).AlphaNom(stage)
                        looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage))
                    Next
                Next
            ' Full design with four clones: efficacy with futility and harm with futility-harm are
            ' solved as two pairs, the second pair with the calculator's mode argument changed.
            Case 5
                Dim efficacyLooks As BoundaryCalculator.LookType() = New BoundaryCalculator.LookType(numStages + ConstantTable2.ConstantHashValue(1)) {}
                Dim futilityLooks As BoundaryCalculator.LookType() = New BoundaryCalculator.LookType(numStages + ConstantTable2.ConstantHashValue(1)) {}
                Dim harmLooks As BoundaryCalculator.LookType() = New BoundaryCalculator.LookType(numStages + ConstantTable2.ConstantHashValue(1)) {}
                Dim futilityHarmLooks As BoundaryCalculator.LookType() = New BoundaryCalculator.LookType(numStages + ConstantTable2.ConstantHashValue(1)) {}
                CopyLooksForEfficacy(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(8), looks, efficacyLooks)
                CopyLooksForFutilityEfficacy(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(8), looks, futilityLooks)
                CopyLooksForHarm(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(8), looks, harmLooks)
                CopyLooksForFutilityHarm(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(8), looks, futilityHarmLooks)
                addedStages = New Integer(looks(ConstantTable2.ConstantHashValue(0)).NumStages) {}
                For stageIndex = ConstantTable2.ConstantHashValue(0) To looks(ConstantTable2.ConstantHashValue(0)).NumStages
                    addedStages(stageIndex) = ConstantTable2.ConstantHashValue(0)
                Next
                ' When KeepOverlapped is zero, both pairs are recomputed while, at each scanned
                ' stage, neither lower bound has the missing sentinel's absolute value and the
                ' efficacy lower bound crosses the harm lower bound. For direction 0 that means
                ' the negated efficacy bound exceeds the harm bound: efficacy -0.3 and harm 0.1
                ' give 0.3 > 0.1, so another stage is added and both pairs rerun. The first stage
                ' failing the test ends the scan.
                If futilityLooks(ConstantTable2.ConstantHashValue(0)).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    BoundaryCalculator.ComputeSpendingTables(ConstantTable2.ConstantHashValue(1), efficacyLooks, futilityLooks, addedStages, panel)
                    BoundaryCalculator.ComputeSpendingTables(ConstantTable2.ConstantHashValue(2), harmLooks, futilityHarmLooks, addedStages, panel)
                    For lookIndex = ConstantTable2.ConstantHashValue(0) To lookEnd
                        For stageIndex = ConstantTable2.ConstantHashValue(1) To looks(ConstantTable2.ConstantHashValue(0)).NumStages - ConstantTable2.ConstantHashValue(1)
                            Select Case looks(lookIndex).BoundaryEfficacySpending.TestDirection
                                Case 0
                                    If (Math.Abs(efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stageIndex)) = missingValue) = False And (Math.Abs(harmLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stageIndex)) = missingValue) = False And -efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stageIndex) > harmLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stageIndex) Then
                                        addedStages(lookIndex) += ConstantTable2.ConstantHashValue(1)
                                        BoundaryCalculator.ComputeSpendingTables(ConstantTable2.ConstantHashValue(1), efficacyLooks, futilityLooks, addedStages, panel)
                                        BoundaryCalculator.ComputeSpendingTables(ConstantTable2.ConstantHashValue(2), harmLooks, futilityHarmLooks, addedStages, panel)
                                    Else
                                        Exit For
                                    End If
                                Case ConstantTable2.ConstantHashValue(1)
                                    ' Direction 1 uses the mirrored test: the efficacy lower bound
                                    ' must be below the negated harm lower bound, for example 0.1
                                    ' against -(-0.3) = 0.3.
                                    If (Math.Abs(efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stageIndex)) = missingValue) = False And (Math.Abs(harmLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stageIndex)) = missingValue) = False And efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stageIndex) < -harmLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stageIndex) Then
                                        addedStages(lookIndex) += ConstantTable2.ConstantHashValue(1)
                                        BoundaryCalculator.ComputeSpendingTables(ConstantTable2.ConstantHashValue(1), efficacyLooks, futilityLooks, addedStages, panel)
                                        BoundaryCalculator.ComputeSpendingTables(ConstantTable2.ConstantHashValue(2), harmLooks, futilityHarmLooks, addedStages, panel)
                                    Else
                                        Exit For
                                    End If
                            End Select
                        Next
                    Next
                Else
                    ' With KeepOverlapped nonzero, each pair is computed once with no added
                    ' stages.
                    BoundaryCalculator.ComputeSpendingTables(ConstantTable2.ConstantHashValue(1), efficacyLooks, futilityLooks, addedStages, panel)
                    BoundaryCalculator.ComputeSpendingTables(ConstantTable2.ConstantHashValue(2), harmLooks, futilityHarmLooks, addedStages, panel)
                End If
                For copyIndex As Integer = ConstantTable2.ConstantHashValue(0) To numStages + ConstantTable2.ConstantHashValue(1)
                    looks(copyIndex) = DirectCast(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    looks(copyIndex).Sides = ConstantTable2.ConstantKeyValue(0)
                Next
                For lookIndex = ConstantTable2.ConstantHashValue(0) To lookEnd
                    For stage = ConstantTable2.ConstantHashValue(1) To looks(lookIndex).NumStages
                        ' For direction 0 the efficacy and futility bounds are negated from the
                        ' efficacy clone while the harm and futility-harm bounds come unchanged
                        ' from the harm clone; direction 1 swaps which pair is negated. Spending
                        ' is copied from all four clones, then SumSpending merges the harm record
                        ' into efficacy and the futility-harm record into futility-efficacy.
                        Select Case looks(lookIndex).BoundaryEfficacySpending.TestDirection
                            Case 0
                                looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage) = -efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundUp(stage)
                                looks(lookIndex).BoundaryFutilityEfficacySpending.HighBoundZ(stage) = -efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage)
                                looks(lookIndex).BoundaryHarmSpending.HighBoundZ(stage) = harmLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundUp(stage)
                                looks(lookIndex).BoundaryFutilityHarmSpending.LowBoundZ(stage) = harmLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, harmLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryHarmSpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futilityHarmLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityHarmSpending)
                                BoundaryCalculator.SumSpending(stage, looks(lookIndex).BoundaryHarmSpending, looks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.SumSpending(stage, looks(lookIndex).BoundaryFutilityEfficacySpending, looks(lookIndex).BoundaryFutilityHarmSpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                                ' Direction 0 takes the CDF of the stored bound for the two
                                ' efficacy-side records and the complement against a
                                ' constant-table value for the two harm-side records; direction 1
                                ' reverses that choice.
                                looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage))
                                looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryFutilityEfficacySpending.HighBoundZ(stage))
                                looks(lookIndex).BoundaryHarmSpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryHarmSpending.HighBoundZ(stage))
                                looks(lookIndex).BoundaryFutilityHarmSpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryFutilityHarmSpending.LowBoundZ(stage))
                            Case ConstantTable2.ConstantHashValue(1)
                                looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage) = efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundUp(stage)
                                looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ(stage) = efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage)
                                looks(lookIndex).BoundaryHarmSpending.LowBoundZ(stage) = -harmLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundUp(stage)
                                looks(lookIndex).BoundaryFutilityHarmSpending.HighBoundZ(stage) = -harmLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, harmLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryHarmSpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futilityHarmLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityHarmSpending)
                                BoundaryCalculator.SumSpending(stage, looks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryHarmSpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.SumSpending(stage, looks(lookIndex).BoundaryFutilityHarmSpending, looks(lookIndex).BoundaryFutilityEfficacySpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                                looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage))
                                looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ(stage))
                                looks(lookIndex).BoundaryHarmSpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryHarmSpending.LowBoundZ(stage))
                                looks(lookIndex).BoundaryFutilityHarmSpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryFutilityHarmSpending.HighBoundZ(stage))
                        End Select
                    Next
                Next
            ' Same flow as case 3, but the pair is computed by ComputeLookBoundaries instead of
            ' ComputeSpendingTables; the stored bounds, spending and nominal levels follow the
            ' same direction rules.
            Case 6
                Dim efficacyLooks As BoundaryCalculator.LookType() = New BoundaryCalculator.LookType(numStages + ConstantTable2.ConstantHashValue(1)) {}
                Dim futilityLooks As BoundaryCalculator.LookType() = New BoundaryCalculator.LookType(numStages + ConstantTable2.ConstantHashValue(1)) {}
                CopyLooksForEfficacy(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(0), looks, efficacyLooks)
                CopyLooksForFutilityEfficacy(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(0), looks, futilityLooks)
                addedStages = New Integer(looks(ConstantTable2.ConstantHashValue(0)).NumStages) {}
                For stageIndex = ConstantTable2.ConstantHashValue(0) To looks(ConstantTable2.ConstantHashValue(0)).NumStages
                    addedStages(stageIndex) = ConstantTable2.ConstantHashValue(0)
                Next
                BoundaryCalculator.ComputeLookBoundaries(ConstantTable2.ConstantHashValue(1), efficacyLooks, futilityLooks, addedStages, panel)
                For copyIndex As Integer = ConstantTable2.ConstantHashValue(0) To numStages + ConstantTable2.ConstantHashValue(1)
                    looks(copyIndex) = DirectCast(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    looks(copyIndex).Sides = ConstantTable2.ConstantKeyValue(0)
                Next
                For lookIndex = ConstantTable2.ConstantHashValue(0) To lookEnd
                    For stage = ConstantTable2.ConstantHashValue(1) To looks(lookIndex).NumStages
                        Select Case looks(lookIndex).BoundaryEfficacySpending.TestDirection
                            Case 0
                                looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage) = -efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundUp(stage)
                                looks(lookIndex).BoundaryFutilityEfficacySpending.HighBoundZ(stage) = -efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                                looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage))
                                looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryFutilityEfficacySpending.HighBoundZ(stage))
                            Case ConstantTable2.ConstantHashValue(1)
                                looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage) = efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundUp(stage)
                                looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ(stage) = efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                                looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage))
                                looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ(stage))
                        End Select
                    Next
                Next
            ' Same flow as case 4, including the overlap scan on the efficacy lower bound, with
            ' ComputeLookBoundaries doing the recomputation.
            Case 7
                Dim efficacyLooks As BoundaryCalculator.LookType() = New BoundaryCalculator.LookType(numStages + ConstantTable2.ConstantHashValue(1)) {}
                Dim futilityLooks As BoundaryCalculator.LookType() = New BoundaryCalculator.LookType(numStages + ConstantTable2.ConstantHashValue(1)) {}
                CopyLooksForEfficacy(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(8), looks, efficacyLooks)
                CopyLooksForFutilityEfficacy(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(8), looks, futilityLooks)
                addedStages = New Integer(looks(ConstantTable2.ConstantHashValue(0)).NumStages) {}
                For stageIndex = ConstantTable2.ConstantHashValue(0) To looks(ConstantTable2.ConstantHashValue(0)).NumStages
                    addedStages(stageIndex) = ConstantTable2.ConstantHashValue(0)
                Next
                ' The scan stops at the first stage whose efficacy lower bound is not below the
                ' threshold; each passing stage adds one to addedStages for the look and triggers
                ' a full recomputation.
                If futilityLooks(ConstantTable2.ConstantHashValue(0)).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    BoundaryCalculator.ComputeLookBoundaries(ConstantTable2.ConstantHashValue(1), efficacyLooks, futilityLooks, addedStages, panel)
                    For lookIndex = ConstantTable2.ConstantHashValue(0) To lookEnd
                        For stageIndex = ConstantTable2.ConstantHashValue(1) To looks(ConstantTable2.ConstantHashValue(0)).NumStages - ConstantTable2.ConstantHashValue(1)
                            If Not (efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stageIndex) < ConstantTable2.ConstantKeyValue(5)) Then
                                Exit For
                            End If
                            addedStages(lookIndex) += ConstantTable2.ConstantHashValue(1)
                            BoundaryCalculator.ComputeLookBoundaries(ConstantTable2.ConstantHashValue(1), efficacyLooks, futilityLooks, addedStages, panel)
                        Next
                    Next
                Else
                    BoundaryCalculator.ComputeLookBoundaries(ConstantTable2.ConstantHashValue(1), efficacyLooks, futilityLooks, addedStages, panel)
                End If
                For copyIndex As Integer = ConstantTable2.ConstantHashValue(0) To numStages + ConstantTable2.ConstantHashValue(1)
                    looks(copyIndex) = DirectCast(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    looks(copyIndex).Sides = ConstantTable2.ConstantKeyValue(8)
                Next
                For lookIndex = ConstantTable2.ConstantHashValue(0) To lookEnd
                    For stage = ConstantTable2.ConstantHashValue(1) To looks(lookIndex).NumStages
                        looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage) = efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundUp(stage)
                        looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ(stage) = efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage)
                        looks(lookIndex).BoundaryHarmSpending.LowBoundZ(stage) = -efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundUp(stage)
                        looks(lookIndex).BoundaryFutilityHarmSpending.HighBoundZ(stage) = -efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage)
                        BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                        BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                        looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).AlphaNom(stage)
                        looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage))
                    Next
                Next
            ' Same flow as case 5 with four clones, the crossing test and the direction-dependent
            ' storage, using ComputeLookBoundaries for both pairs.
            Case 8
                Dim efficacyLooks As BoundaryCalculator.LookType() = New BoundaryCalculator.LookType(numStages + ConstantTable2.ConstantHashValue(1)) {}
                Dim futilityLooks As BoundaryCalculator.LookType() = New BoundaryCalculator.LookType(numStages + ConstantTable2.ConstantHashValue(1)) {}
                Dim harmLooks As BoundaryCalculator.LookType() = New BoundaryCalculator.LookType(numStages + ConstantTable2.ConstantHashValue(1)) {}
                Dim futilityHarmLooks As BoundaryCalculator.LookType() = New BoundaryCalculator.LookType(numStages + ConstantTable2.ConstantHashValue(1)) {}
                CopyLooksForEfficacy(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(8), looks, efficacyLooks)
                CopyLooksForFutilityEfficacy(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(8), looks, futilityLooks)
                CopyLooksForHarm(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(8), looks, harmLooks)
                CopyLooksForFutilityHarm(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(8), looks, futilityHarmLooks)
                addedStages = New Integer(looks(ConstantTable2.ConstantHashValue(0)).NumStages) {}
                For stageIndex = ConstantTable2.ConstantHashValue(0) To looks(ConstantTable2.ConstantHashValue(0)).NumStages
                    addedStages(stageIndex) = ConstantTable2.ConstantHashValue(0)
                Next
                ' Both pairs are recomputed together after each added stage so the efficacy and
                ' harm bounds compared at the next stage come from the same addedStages state.
                If futilityLooks(ConstantTable2.ConstantHashValue(0)).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    BoundaryCalculator.ComputeLookBoundaries(ConstantTable2.ConstantHashValue(1), efficacyLooks, futilityLooks, addedStages, panel)
                    BoundaryCalculator.ComputeLookBoundaries(ConstantTable2.ConstantHashValue(2), harmLooks, futilityHarmLooks, addedStages, panel)
                    For lookIndex = ConstantTable2.ConstantHashValue(0) To lookEnd
                        For stageIndex = ConstantTable2.ConstantHashValue(1) To looks(ConstantTable2.ConstantHashValue(0)).NumStages - ConstantTable2.ConstantHashValue(1)
                            Select Case looks(lookIndex).BoundaryEfficacySpending.TestDirection
                                Case 0
                                    If (Math.Abs(efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stageIndex)) = missingValue) = False And (Math.Abs(harmLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stageIndex)) = missingValue) = False And -efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stageIndex) > harmLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stageIndex) Then
                                        addedStages(lookIndex) += ConstantTable2.ConstantHashValue(1)
                                        BoundaryCalculator.ComputeLookBoundaries(ConstantTable2.ConstantHashValue(1), efficacyLooks, futilityLooks, addedStages, panel)
                                        BoundaryCalculator.ComputeLookBoundaries(ConstantTable2.ConstantHashValue(2), harmLooks, futilityHarmLooks, addedStages, panel)
                                    Else
                                        Exit For
                                    End If
                                Case ConstantTable2.ConstantHashValue(1)
                                    If (Math.Abs(efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stageIndex)) = missingValue) = False And (Math.Abs(harmLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stageIndex)) = missingValue) = False And efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stageIndex) < -harmLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stageIndex) Then
                                        addedStages(lookIndex) += ConstantTable2.ConstantHashValue(1)
                                        BoundaryCalculator.ComputeLookBoundaries(ConstantTable2.ConstantHashValue(1), efficacyLooks, futilityLooks, addedStages, panel)
                                        BoundaryCalculator.ComputeLookBoundaries(ConstantTable2.ConstantHashValue(2), harmLooks, futilityHarmLooks, addedStages, panel)
                                    Else
                                        Exit For
                                    End If
                            End Select
                        Next
                    Next
                Else
                    BoundaryCalculator.ComputeLookBoundaries(ConstantTable2.ConstantHashValue(1), efficacyLooks, futilityLooks, addedStages, panel)
                    BoundaryCalculator.ComputeLookBoundaries(ConstantTable2.ConstantHashValue(2), harmLooks, futilityHarmLooks, addedStages, panel)
                End If
                For copyIndex As Integer = ConstantTable2.ConstantHashValue(0) To numStages + ConstantTable2.ConstantHashValue(1)
                    looks(copyIndex) = DirectCast(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    looks(copyIndex).Sides = ConstantTable2.ConstantKeyValue(0)
                Next
                For lookIndex = ConstantTable2.ConstantHashValue(0) To lookEnd
                    For stage = ConstantTable2.ConstantHashValue(1) To looks(lookIndex).NumStages
                        Select Case looks(lookIndex).BoundaryEfficacySpending.TestDirection
                            Case 0
                                looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage) = -efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundUp(stage)
                                looks(lookIndex).BoundaryFutilityEfficacySpending.HighBoundZ(stage) = -efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage)
                                looks(lookIndex).BoundaryHarmSpending.HighBoundZ(stage) = harmLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundUp(stage)
                                looks(lookIndex).BoundaryFutilityHarmSpending.LowBoundZ(stage) = harmLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, harmLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryHarmSpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futilityHarmLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityHarmSpending)
                                BoundaryCalculator.SumSpending(stage, looks(lookIndex).BoundaryHarmSpending, looks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.SumSpending(stage, looks(lookIndex).BoundaryFutilityEfficacySpending, looks(lookIndex).BoundaryFutilityHarmSpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                                looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage))
                                looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryFutilityEfficacySpending.HighBoundZ(stage))
                                looks(lookIndex).BoundaryHarmSpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryHarmSpending.HighBoundZ(stage))
                                looks(lookIndex).BoundaryFutilityHarmSpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryFutilityHarmSpending.LowBoundZ(stage))
                            Case ConstantTable2.ConstantHashValue(1)
                                looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage) = efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundUp(stage)
                                looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ(stage) = efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage)
                                looks(lookIndex).BoundaryHarmSpending.LowBoundZ(stage) = -harmLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundUp(stage)
                                looks(lookIndex).BoundaryFutilityHarmSpending.HighBoundZ(stage) = -harmLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, harmLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryHarmSpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futilityHarmLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityHarmSpending)
                                BoundaryCalculator.SumSpending(stage, looks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryHarmSpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.SumSpending(stage, looks(lookIndex).BoundaryFutilityHarmSpending, looks(lookIndex).BoundaryFutilityEfficacySpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                                looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage))
                                looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ(stage))
                                looks(lookIndex).BoundaryHarmSpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryHarmSpending.LowBoundZ(stage))
                                looks(lookIndex).BoundaryFutilityHarmSpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryFutilityHarmSpending.HighBoundZ(stage))
                        End Select
                    Next
                Next
        End Select
        ' rowCounter and lookIndex are reset before solving; SolveDesign receives both ByRef along
        ' with the looks.
        rowCounter = ConstantTable2.ConstantHashValue(0)
        lookIndex = ConstantTable2.ConstantHashValue(0)
        ' First solve, run with constant-table entry one as its mode flag; its lower and upper
        ' outputs become firstLower and firstUpper, and its table and auxiliary values are kept
        ' for the first summary report.
        SolveDesign(ConstantTable2.ConstantHashValue(1), lookIndex, numStages, looks, rowCounter, lowerValue, upperValue, firstLowerAux, firstUpperAux, pointCount, panel, gsMeans, resultSelector, missingValue, format5, format4, format3, format8, firstTable, rulers, report)
        firstLower = lowerValue
        firstUpper = upperValue
        ' resultSelector zero takes the lower value as the result, any other value takes the upper
        ' one; the second solve makes the same choice.
        If resultSelector = 0 Then
            firstResult = firstLower
        Else
            firstResult = firstUpper
        End If
        ' When solveFor is set, the second solve runs only if targetDirection equals
        ' constant-table entry one and the first result exceeds targetValue; otherwise the method
        ' returns with just the first result. Example: target 0.9 with a first result of 0.93
        ' continues, 0.88 returns. With solveFor zero the second solve always runs.
        If solveFor <> 0 AndAlso (targetDirection <> ConstantTable2.ConstantHashValue(1) OrElse Not (firstResult > targetValue)) Then
            Exit Sub
        End If
        ' Second solve, with the constant-table base entry as its mode flag and its own table and
        ' auxiliary values.
        SolveDesign(ConstantTable2.ConstantHashValue(0), lookIndex, numStages, looks, rowCounter, lowerValue, upperValue, secondLowerAux, secondUpperAux, pointCount, panel, gsMeans, resultSelector, missingValue, format5, format4, format3, format8, secondTable, rulers, report)
        lowerResult = lowerValue
        upperResult = upperValue
        If resultSelector = 0 Then
            secondResult = lowerResult
        Else
            secondResult = upperResult
        End If
        ' lookIndex temporarily carries the template's NumStagesFinal for ComputeFinalResults,
        ' then is reset to the template index before the report sections.
        lookIndex = looks(ConstantTable2.ConstantHashValue(0)).NumStagesFinal
        ComputeFinalResults(reportIndex, resultColumn, solveFor, targetValue, n1, n2, firstResult, secondResult, lookIndex, rowCounter, looks, alphaValue, optionFlag, format1, format2, rulers, panelObjects, report)
        ' The page title is set after ComputeFinalResults and before any section writes.
        report.PageTitleSettings.Title = StringTable.GetString(1402666)
        lookIndex = ConstantTable2.ConstantHashValue(0)
        ' Each section below runs only when its flag differs from the constant-table base entry,
        ' and sections are written in this fixed order.
        If sectionFlag1 <> ConstantTable2.ConstantHashValue(0) Then
            ReportBoundaries(lookIndex, rowCounter, numStages, looks, rulers, missingValue, format2, format3, format4, format5, reportObjects, report)
        End If
        ' Subject plots are built when any of three panel options is on; subjectFlags is sized for
        ' numStages plus one entries before BuildSubjectPlots fills it.
        If panelObjects(ConstantTable2.ConstantHashValue(1740)).ValueArray(ConstantTable2.ConstantHashValue(0)) <> ConstantTable2.ConstantHashValue(0) Or panelObjects(ConstantTable2.ConstantHashValue(1760)).ValueArray(ConstantTable2.ConstantHashValue(0)) <> ConstantTable2.ConstantHashValue(0) Or panelObjects(ConstantTable2.ConstantHashValue(1721)).ValueArray(ConstantTable2.ConstantHashValue(0)) <> ConstantTable2.ConstantHashValue(0) Then
            subjectFlags = New Integer(numStages) {}
            BuildSubjectPlots(lookIndex, gsInfo, subjects, looks, missingValue, panel, panelObjects, subjectFlags)
        End If
        ' Plots from the subject step are inserted as a report section when gsInfo.NumPlots1
        ' exceeds the constant-table base entry; two ruler layouts are prepared for that section
        ' and the plot file array is sized from the constant table.
        If gsInfo.NumPlots1 > ConstantTable2.ConstantHashValue(0) Then
            Dim plotRulers As PassStructures.RulerType() = New PassStructures.RulerType(ConstantTable2.ConstantHashValue(12) - 1) {}
            ArgumentPacker.SetRulerLayoutExtended(plotRulers(ConstantTable2.ConstantHashValue(1)), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantKeyValue(11), ConstantTable2.ConstantKeyValue(50), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
            ArgumentPacker.SetRulerLayoutExtended(plotRulers(ConstantTable2.ConstantHashValue(2)), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantKeyValue(142), ConstantTable2.ConstantKeyValue(68), ConstantTable2.ConstantKeyValue(143), ConstantTable2.ConstantKeyValue(144), ConstantTable2.ConstantKeyValue(132), ConstantTable2.ConstantKeyValue(145), ConstantTable2.ConstantKeyValue(146), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
            report.PictureSizeFlag = ConstantTable2.ConstantHashValue(25)
            report.FirstSectionTitle = ConstantTable2.ConstantHashValue(1)
            plotFiles = New String(ConstantTable2.ConstantHashValue(76) - 1) {}
            ' InsertSectionPlots advances plotIndex and fills plotFiles and sections, which are
            ' outputs of this method.
            ArgumentPacker.InsertSectionPlots(gsInfo.NumPlots1, StringTable.GetString(1402722), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(1358), ConstantTable2.ConstantHashValue(1), gsInfo.WmfName1, plotIndex, plotFiles, plotRulers, sections, report)
        End If
        ' The spending, information and plot sections all read the template look at lookIndex and
        ' share rowCounter.
        If sectionFlag2 <> ConstantTable2.ConstantHashValue(0) Then
            ReportSpending(lookIndex, rowCounter, numStages, looks, rulers, missingValue, format2, format3, format4, format5, format6, format7, reportObjects, report)
        End If
        If sectionFlag3 <> ConstantTable2.ConstantHashValue(0) Then
            ReportInformation(lookIndex, rowCounter, numStages, looks, rulers, missingValue, format2, format3, format4, format5, reportObjects, alphaValue, format1, format8, format9, report)
        End If
        If sectionFlag4 <> ConstantTable2.ConstantHashValue(0) Then
            ' The first plot report receives alphaValue as its level and the second betaValue.
            ReportBoundaryPlots1(lookIndex, numStages, looks, rowCounter, optionFlag, alphaValue, format1, format2, format5, format7, format10, reportObjects, rulers, report)
        End If
        If sectionFlag5 <> ConstantTable2.ConstantHashValue(0) Then
            ReportBoundaryPlots2(lookIndex, numStages, looks, rowCounter, optionFlag, betaValue, format1, format2, format5, format7, format10, reportObjects, rulers, report)
        End If
        ' Summary reports for both solves, with the first-pass flag first. Both receive lowerValue
        ' and upperValue as left by the second solve, while each gets its own auxiliary values and
        ' table. WriteSummaryReport resets rowCounter and can change the template hypothesis,
        ' which the second call then sees.
        WriteSummaryReport(ConstantTable2.ConstantHashValue(1), lookIndex, numStages, looks, rowCounter, lowerValue, upperValue, firstLowerAux, firstUpperAux, pointCount, seedValue, seedRandom, panel, gsMeans, resultSelector, missingValue, format5, format4, format3, format8, firstTable, rulers, report)
        WriteSummaryReport(ConstantTable2.ConstantHashValue(0), lookIndex, numStages, looks, rowCounter, lowerValue, upperValue, secondLowerAux, secondUpperAux, pointCount, seedValue, seedRandom, panel, gsMeans, resultSelector, missingValue, format5, format4, format3, format8, secondTable, rulers, report)
    End Sub

    ''' <summary>
    ''' Reads one column of a data matrix into named scalars and derives a lower and upper value by
    ''' InputMode. The matrix is changed in place when CopyValue is set. Status and errorCount are
    ''' reset, both derived values are clamped at a constant-table floor, and the complement and
    ''' both missing values are set on each call.
    ''' </summary>
    Private Sub ReadInputColumn(ByRef status As Integer, ByRef errorCount As Integer, ByRef column As Integer, ByRef missing1 As Double, ByRef missing2 As Double,
            ByRef value1 As Double, ByRef value2 As Double, ByRef absValue As Double, ByRef value3 As Double, ByRef value4 As Double, ByRef value5 As Double, ByRef proportion As Double,
            ByRef lowerValue As Double, ByRef upperValue As Double, ByRef data As Double(,), ByRef complement As Double, ByRef inputSet As PassStructures.EquivalenceInputSet)
        status = ConstantTable2.ConstantHashValue(0)
        errorCount = ConstantTable2.ConstantHashValue(0)
        value1 = data(ConstantTable2.ConstantHashValue(1), column)
        value2 = data(ConstantTable2.ConstantHashValue(2), column)
        value3 = data(ConstantTable2.ConstantHashValue(12), column)
        ' With CopyValue set, value4 takes value3 and is written back into the matrix row, so
        ' later readers of that row see the copy instead of the original entry.
        If inputSet.CopyValue <> ConstantTable2.ConstantHashValue(0) Then
            value4 = value3
            data(ConstantTable2.ConstantHashValue(7), column) = value4
        Else
            value4 = data(ConstantTable2.ConstantHashValue(7), column)
        End If
        value5 = data(ConstantTable2.ConstantHashValue(15), column)
        proportion = data(ConstantTable2.ConstantHashValue(8), column)
        ' Mode 0 reads both values from two rows; mode 1 treats the second row as a multiplier on
        ' the lower value; mode 2 splits the first row by a ratio. Example for mode 1: lower 40
        ' and multiplier 1.5 give upper 60. Any other mode leaves lowerValue and upperValue as the
        ' caller passed them, apart from the upper clamp below.
        Select Case inputSet.InputMode
            Case 0
                lowerValue = NumericHelpers.RoundHalfAway(data(ConstantTable2.ConstantHashValue(6), column))
                If lowerValue < ConstantTable2.ConstantKeyValue(0) Then
                    lowerValue = ConstantTable2.ConstantKeyValue(0)
                End If
                upperValue = NumericHelpers.RoundHalfAway(data(ConstantTable2.ConstantHashValue(24), column))
            Case 1
                lowerValue = NumericHelpers.RoundHalfAway(data(ConstantTable2.ConstantHashValue(6), column))
                If lowerValue < ConstantTable2.ConstantKeyValue(0) Then
                    lowerValue = ConstantTable2.ConstantKeyValue(0)
                End If
                upperValue = Math.Abs(NumericHelpers.RoundHalfAway(lowerValue * data(ConstantTable2.ConstantHashValue(24), column)))
            Case 2
                ' When ScaleType matches the constant-table entry, lower is the rounded total
                ' times the ratio over a constant-table scale and upper is the unrounded total
                ' minus lower; otherwise lower is the rounded first value and upper is lower
                ' divided by the scaled ratio, rounded, minus lower.
                If inputSet.ScaleType = ConstantTable2.ConstantHashValue(8) Then
                    lowerValue = Math.Abs(NumericHelpers.RoundHalfAway(NumericHelpers.RoundHalfAway(data(ConstantTable2.ConstantHashValue(6), column)) * data(ConstantTable2.ConstantHashValue(24), column) / ConstantTable2.ConstantKeyValue(10)))
                    If lowerValue < ConstantTable2.ConstantKeyValue(0) Then
                        lowerValue = ConstantTable2.ConstantKeyValue(0)
                    End If
                    upperValue = Math.Abs(data(ConstantTable2.ConstantHashValue(6), column) - lowerValue)
                Else
                    lowerValue = NumericHelpers.RoundHalfAway(data(ConstantTable2.ConstantHashValue(6), column))
                    If lowerValue < ConstantTable2.ConstantKeyValue(0) Then
                        lowerValue = ConstantTable2.ConstantKeyValue(0)
                    End If
                    upperValue = Math.Abs(NumericHelpers.RoundHalfAway(lowerValue / (data(ConstantTable2.ConstantHashValue(24), column) / ConstantTable2.ConstantKeyValue(10))) - lowerValue)
                End If
        End Select
        ' The upper value gets the same floor as the lower one, whichever mode produced it.
        If upperValue < ConstantTable2.ConstantKeyValue(0) Then
            upperValue = ConstantTable2.ConstantKeyValue(0)
        End If
        ' complement is the proportion subtracted from a constant-table value; both missing values
        ' are reset to another constant-table value.
        absValue = Math.Abs(data(ConstantTable2.ConstantHashValue(25), column))
        complement = ConstantTable2.ConstantKeyValue(0) - proportion
        missing1 = ConstantTable2.ConstantKeyValue(9)
        missing2 = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Copies the base sigmas at index 0 into every stage slot of the Sig1K, Sig2K, Sig1Stg and
    ''' Sig2Stg arrays, so all stages share the design sigma. The four arrays must already hold
    ''' NumStages plus one entries, as RunAnalysis allocates them.
    ''' </summary>
    Private Sub FillStageSigmas(ByRef look As BoundaryCalculator.LookType)
        Dim stage, stageIndex As Integer
        Dim stageCount As Integer = look.NumStages

        For stage = ConstantTable2.ConstantHashValue(1) To stageCount
            look.Sig1K(stage) = look.Sig1K(ConstantTable2.ConstantHashValue(0))
            look.Sig2K(stage) = look.Sig2K(ConstantTable2.ConstantHashValue(0))
        Next
        For stageIndex = ConstantTable2.ConstantHashValue(1) To stageCount
            look.Sig1Stg(stageIndex) = look.Sig1K(ConstantTable2.ConstantHashValue(0))
            look.Sig2Stg(stageIndex) = look.Sig2K(ConstantTable2.ConstantHashValue(0))
        Next
    End Sub

    ''' <summary>
    ''' Reallocates InfoVal and InfoMaxVal and fills them stage by stage. Stage sample sizes are the
    ''' full sizes times each stage's proportion, and stage information is that proportion times the
    ''' maximum information at full size. Example: full sizes 100 and 120 with proportion 0.5 give
    ''' stage sizes 50 and 60; with maximum information 2.4 the stage information is 1.2.
    ''' </summary>
    Private Sub ComputeInformation(ByRef look As BoundaryCalculator.LookType)
        Dim stage As Integer

        look.InfoVal = New Double(look.NumStages) {}
        look.InfoMaxVal = New Double(look.NumStages) {}
        For stage = ConstantTable2.ConstantHashValue(1) To look.NumStages
            look.Sample1Size(stage) = look.Sample1Size(ConstantTable2.ConstantHashValue(0)) * look.InfoPropsAct(stage)
            look.Sample2Size(stage) = look.Sample2Size(ConstantTable2.ConstantHashValue(0)) * look.InfoPropsAct(stage)
            ' Maximum information uses the stage's sigmas with the full sample sizes, not the
            ' stage sizes, so with equal stage sigmas it is the same at every stage.
            look.InfoMaxVal(stage) = ComputeInformationValue(look.Sig1K(stage), look.Sig2K(stage), look.Sample1Size(ConstantTable2.ConstantHashValue(0)), look.Sample2Size(ConstantTable2.ConstantHashValue(0)))
            look.InfoVal(stage) = look.InfoPropsAct(stage) * look.InfoMaxVal(stage)
        Next
        ' Index 0 of InfoMaxVal takes the last stage's maximum, so the design-level slot matches
        ' the final analysis.
        look.InfoMaxVal(ConstantTable2.ConstantHashValue(0)) = look.InfoMaxVal(look.NumStages)
    End Sub

    ''' <summary>
    ''' Clones source entries 0 to lastIndex inclusive into target, so both arrays need at least
    ''' lastIndex plus one slots; Clone gives the target its own look objects.
    ''' </summary>
    Private Sub CopyLooks(ByVal lastIndex As Integer, ByVal divisor As Double, ByRef source As BoundaryCalculator.LookType(), ByRef target As BoundaryCalculator.LookType())
        Dim index As Integer

        For index = ConstantTable2.ConstantHashValue(0) To lastIndex
            target(index) = DirectCast(source(index).Clone(), BoundaryCalculator.LookType)
        Next
    End Sub

    ''' <summary>
    ''' Clones each look and recasts it as a one-sided efficacy problem: Sides set to a constant,
    ''' TestAlpha divided by divisor, hypothesis fixed to one code. Example: TestAlpha 0.05 with
    ''' divisor 2 gives 0.025 on the clone, and the source keeps 0.05.
    ''' </summary>
    Private Sub CopyLooksForEfficacy(ByVal lastIndex As Integer, ByVal divisor As Double, ByRef source As BoundaryCalculator.LookType(), ByRef target As BoundaryCalculator.LookType())
        Dim index As Integer

        For index = ConstantTable2.ConstantHashValue(0) To lastIndex
            target(index) = DirectCast(source(index).Clone(), BoundaryCalculator.LookType)
            target(index).Sides = ConstantTable2.ConstantKeyValue(0)
            target(index).TestAlpha = target(index).TestAlpha / divisor
            target(index).AlternativeHypo = ConstantTable2.ConstantHashValue(2)
        Next
    End Sub

    ''' <summary>
    ''' Same as the efficacy variant, then a clone of the harm spending function replaces the
    ''' efficacy slot, so calculators that read BoundaryEfficacySpending compute the harm bound;
    ''' RunAnalysis reads the results back from that slot on the harm clone.
    ''' </summary>
    Private Sub CopyLooksForHarm(ByVal lastIndex As Integer, ByVal divisor As Double, ByRef source As BoundaryCalculator.LookType(), ByRef target As BoundaryCalculator.LookType())
        Dim index As Integer

        For index = ConstantTable2.ConstantHashValue(0) To lastIndex
            target(index) = DirectCast(source(index).Clone(), BoundaryCalculator.LookType)
            target(index).Sides = ConstantTable2.ConstantKeyValue(0)
            target(index).TestAlpha = target(index).TestAlpha / divisor
            target(index).AlternativeHypo = ConstantTable2.ConstantHashValue(2)
            target(index).BoundaryEfficacySpending = DirectCast(target(index).BoundaryHarmSpending.Clone(), BoundaryCalculator.SpendingFnType)
        Next
    End Sub

    ''' <summary>
    ''' Futility variant: TestAlpha is TestBeta divided by divisor, and a clone of the
    ''' futility-efficacy spending function moves into the efficacy slot. Example: TestBeta 0.2 with
    ''' divisor 2 gives TestAlpha 0.1 on the clone.
    ''' </summary>
    Private Sub CopyLooksForFutilityEfficacy(ByVal lastIndex As Integer, ByVal divisor As Double, ByRef source As BoundaryCalculator.LookType(), ByRef target As BoundaryCalculator.LookType())
        Dim index As Integer

        For index = ConstantTable2.ConstantHashValue(0) To lastIndex
            target(index) = DirectCast(source(index).Clone(), BoundaryCalculator.LookType)
            target(index).Sides = ConstantTable2.ConstantKeyValue(0)
            target(index).TestAlpha = target(index).TestBeta / divisor
            target(index).AlternativeHypo = ConstantTable2.ConstantHashValue(2)
            target(index).BoundaryEfficacySpending = DirectCast(target(index).BoundaryFutilityEfficacySpending.Clone(), BoundaryCalculator.SpendingFnType)
        Next
    End Sub

    ''' <summary>
    ''' Futility-harm variant: TestAlpha comes from TestBeta over divisor, and the futility-harm
    ''' spending function is cloned into the efficacy slot.
    ''' </summary>
    Private Sub CopyLooksForFutilityHarm(ByVal lastIndex As Integer, ByVal divisor As Double, ByRef source As BoundaryCalculator.LookType(), ByRef target As BoundaryCalculator.LookType())
        Dim index As Integer

        For index = ConstantTable2.ConstantHashValue(0) To lastIndex
            target(index) = DirectCast(source(index).Clone(), BoundaryCalculator.LookType)
            target(index).Sides = ConstantTable2.ConstantKeyValue(0)
            target(index).TestAlpha = target(index).TestBeta / divisor
            target(index).AlternativeHypo = ConstantTable2.ConstantHashValue(2)
            target(index).BoundaryEfficacySpending = DirectCast(target(index).BoundaryFutilityHarmSpending.Clone(), BoundaryCalculator.SpendingFnType)
        Next
    End Sub

    ''' <summary>
    ''' Returns the sum of the two variance-over-size terms, inverted when it exceeds a
    ''' constant-table threshold. Example: sds 2 and 3 with sizes 10 and 20 give 0.4 + 0.45 = 0.85
    ''' before that test. A zero size with a nonzero sd makes the Double division give positive
    ''' infinity instead of raising an exception.
    ''' </summary>
    Private Function ComputeInformationValue(ByVal sd1 As Double, ByVal sd2 As Double, ByVal size1 As Double, ByVal size2 As Double) As Double
        ComputeInformationValue = sd1 * sd1 / size1 + sd2 * sd2 / size2
        If ComputeInformationValue > ConstantTable2.ConstantKeyValue(5) Then ComputeInformationValue = ConstantTable2.ConstantKeyValue(0) / ComputeInformationValue
    End Function

    ''' <summary>
    ''' Chooses which boundary plots the first plot report draws from the design code. Most designs
    ''' draw one plot of the type given by constant-table entry 0; cases 2, 5 and 8 draw three plots
    ''' of successive types when optionFlag is zero and one plot otherwise. RunAnalysis passes
    ''' alphaValue as the level.
    ''' </summary>
    Private Sub ReportBoundaryPlots1(ByRef lookIndex As Integer, ByRef numStages As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rowCounter As Integer, ByRef optionFlag As Integer,
            ByRef level As Double, ByRef format1 As String, ByRef format2 As String, ByRef format3 As String, ByRef format4 As String, ByRef format5 As String,
            ByRef reportObjects As Object(), ByRef rulers As PassStructures.RulerType(), ByRef report As PassStructures.HeType)
        Dim plotType As Integer

        Select Case looks(ConstantTable2.ConstantHashValue(0)).GSDesign - ConstantTable2.ConstantHashValue(1)
            Case 0
                plotType = ConstantTable2.ConstantHashValue(0)
                PlotBoundaries1(plotType, lookIndex, numStages, looks, rowCounter, optionFlag, level, format1, format2, format3, format4, format5, reportObjects, rulers, report)
            Case 1
                plotType = ConstantTable2.ConstantHashValue(0)
                PlotBoundaries1(plotType, lookIndex, numStages, looks, rowCounter, optionFlag, level, format1, format2, format3, format4, format5, reportObjects, rulers, report)
            Case 2
                ' optionFlag zero separates the combined bounds into several plots; any other
                ' value draws them as one plot.
                If optionFlag = 0 Then
                    plotType = ConstantTable2.ConstantHashValue(1)
                    PlotBoundaries1(plotType, lookIndex, numStages, looks, rowCounter, optionFlag, level, format1, format2, format3, format4, format5, reportObjects, rulers, report)
                    plotType = ConstantTable2.ConstantHashValue(2)
                    PlotBoundaries1(plotType, lookIndex, numStages, looks, rowCounter, optionFlag, level, format1, format2, format3, format4, format5, reportObjects, rulers, report)
                    plotType = ConstantTable2.ConstantHashValue(12)
                    PlotBoundaries1(plotType, lookIndex, numStages, looks, rowCounter, optionFlag, level, format1, format2, format3, format4, format5, reportObjects, rulers, report)
                Else
                    plotType = ConstantTable2.ConstantHashValue(1)
                    PlotBoundaries1(plotType, lookIndex, numStages, looks, rowCounter, optionFlag, level, format1, format2, format3, format4, format5, reportObjects, rulers, report)
                End If
            Case 3
                plotType = ConstantTable2.ConstantHashValue(0)
                PlotBoundaries1(plotType, lookIndex, numStages, looks, rowCounter, optionFlag, level, format1, format2, format3, format4, format5, reportObjects, rulers, report)
            Case 4
                plotType = ConstantTable2.ConstantHashValue(0)
                PlotBoundaries1(plotType, lookIndex, numStages, looks, rowCounter, optionFlag, level, format1, format2, format3, format4, format5, reportObjects, rulers, report)
            Case 5
                If optionFlag = 0 Then
                    plotType = ConstantTable2.ConstantHashValue(1)
                    PlotBoundaries1(plotType, lookIndex, numStages, looks, rowCounter, optionFlag, level, format1, format2, format3, format4, format5, reportObjects, rulers, report)
                    plotType = ConstantTable2.ConstantHashValue(2)
                    PlotBoundaries1(plotType, lookIndex, numStages, looks, rowCounter, optionFlag, level, format1, format2, format3, format4, format5, reportObjects, rulers, report)
                    plotType = ConstantTable2.ConstantHashValue(12)
                    PlotBoundaries1(plotType, lookIndex, numStages, looks, rowCounter, optionFlag, level, format1, format2, format3, format4, format5, reportObjects, rulers, report)
                Else
                    plotType = ConstantTable2.ConstantHashValue(1)
                    PlotBoundaries1(plotType, lookIndex, numStages, looks, rowCounter, optionFlag, level, format1, format2, format3, format4, format5, reportObjects, rulers, report)
                End If
            Case 6
                plotType = ConstantTable2.ConstantHashValue(0)
                PlotBoundaries1(plotType, lookIndex, numStages, looks, rowCounter, optionFlag, level, format1, format2, format3, format4, format5, reportObjects, rulers, report)
            Case 7
                plotType = ConstantTable2.ConstantHashValue(0)
                PlotBoundaries1(plotType, lookIndex, numStages, looks, rowCounter, optionFlag, level, format1, format2, format3, format4, format5, reportObjects, rulers, report)
            Case 8
                If optionFlag = 0 Then
                    plotType = ConstantTable2.ConstantHashValue(1)
                    PlotBoundaries1(plotType, lookIndex, numStages, looks, rowCounter, optionFlag, level, format1, format2, format3, format4, format5, reportObjects, rulers, report)
                    plotType = ConstantTable2.ConstantHashValue(2)
                    PlotBoundaries1(plotType, lookIndex, numStages, looks, rowCounter, optionFlag, level, format1, format2, format3, format4, format5, reportObjects, rulers, report)
                    plotType = ConstantTable2.ConstantHashValue(12)
                    PlotBoundaries1(plotType, lookIndex, numStages, looks, rowCounter, optionFlag, level, format1, format2, format3, format4, format5, reportObjects, rulers, report)
                Else
                    plotType = ConstantTable2.ConstantHashValue(1)
                    PlotBoundaries1(plotType, lookIndex, numStages, looks, rowCounter, optionFlag, level, format1, format2, format3, format4, format5, reportObjects, rulers, report)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Same dispatch as the first plot report, but cases 2, 5 and 8 draw at most two plots;
    ''' RunAnalysis passes betaValue as the level.
    ''' </summary>
    Private Sub ReportBoundaryPlots2(ByRef lookIndex As Integer, ByRef numStages As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rowCounter As Integer, ByRef optionFlag As Integer,
            ByRef level As Double, ByRef format1 As String, ByRef format2 As String, ByRef format3 As String, ByRef format4 As String, ByRef format5 As String,
            ByRef reportObjects As Object(), ByRef rulers As PassStructures.RulerType(), ByRef report As PassStructures.HeType)
        Dim plotType As Integer

        Select Case looks(ConstantTable2.ConstantHashValue(0)).GSDesign - ConstantTable2.ConstantHashValue(1)
            Case 0
                plotType = ConstantTable2.ConstantHashValue(0)
                PlotBoundaries2(plotType, lookIndex, numStages, looks, rowCounter, optionFlag, level, format1, format2, format3, format4, format5, reportObjects, rulers, report)
            Case 1
                plotType = ConstantTable2.ConstantHashValue(0)
                PlotBoundaries2(plotType, lookIndex, numStages, looks, rowCounter, optionFlag, level, format1, format2, format3, format4, format5, reportObjects, rulers, report)
            Case 2
                If optionFlag = 0 Then
                    plotType = ConstantTable2.ConstantHashValue(1)
                    PlotBoundaries2(plotType, lookIndex, numStages, looks, rowCounter, optionFlag, level, format1, format2, format3, format4, format5, reportObjects, rulers, report)
                    plotType = ConstantTable2.ConstantHashValue(2)
                    PlotBoundaries2(plotType, lookIndex, numStages, looks, rowCounter, optionFlag, level, format1, format2, format3, format4, format5, reportObjects, rulers, report)
                Else
                    plotType = ConstantTable2.ConstantHashValue(1)
                    PlotBoundaries2(plotType, lookIndex, numStages, looks, rowCounter, optionFlag, level, format1, format2, format3, format4, format5, reportObjects, rulers, report)
                End If
            Case 3
                plotType = ConstantTable2.ConstantHashValue(0)
                PlotBoundaries2(plotType, lookIndex, numStages, looks, rowCounter, optionFlag, level, format1, format2, format3, format4, format5, reportObjects, rulers, report)
            Case 4
                plotType = ConstantTable2.ConstantHashValue(0)
                PlotBoundaries2(plotType, lookIndex, numStages, looks, rowCounter, optionFlag, level, format1, format2, format3, format4, format5, reportObjects, rulers, report)
            Case 5
                If optionFlag = 0 Then
                    plotType = ConstantTable2.ConstantHashValue(1)
                    PlotBoundaries2(plotType, lookIndex, numStages, looks, rowCounter, optionFlag, level, format1, format2, format3, format4, format5, reportObjects, rulers, report)
                    plotType = ConstantTable2.ConstantHashValue(2)
                    PlotBoundaries2(plotType, lookIndex, numStages, looks, rowCounter, optionFlag, level, format1, format2, format3, format4, format5, reportObjects, rulers, report)
                Else
                    plotType = ConstantTable2.ConstantHashValue(1)
                    PlotBoundaries2(plotType, lookIndex, numStages, looks, rowCounter, optionFlag, level, format1, format2, format3, format4, format5, reportObjects, rulers, report)
                End If
            Case 6
                plotType = ConstantTable2.ConstantHashValue(0)
                PlotBoundaries2(plotType, lookIndex, numStages, looks, rowCounter, optionFlag, level, format1, format2, format3, format4, format5, reportObjects, rulers, report)
            Case 7
                plotType = ConstantTable2.ConstantHashValue(0)
                PlotBoundaries2(plotType, lookIndex, numStages, looks, rowCounter, optionFlag, level, format1, format2, format3, format4, format5, reportObjects, rulers, report)
            Case 8
                If optionFlag = 0 Then
                    plotType = ConstantTable2.ConstantHashValue(1)
                    PlotBoundaries2(plotType, lookIndex, numStages, looks, rowCounter, optionFlag, level, format1, format2, format3, format4, format5, reportObjects, rulers, report)
                    plotType = ConstantTable2.ConstantHashValue(2)
                    PlotBoundaries2(plotType, lookIndex, numStages, looks, rowCounter, optionFlag, level, format1, format2, format3, format4, format5, reportObjects, rulers, report)
                Else
                    plotType = ConstantTable2.ConstantHashValue(1)
                    PlotBoundaries2(plotType, lookIndex, numStages, looks, rowCounter, optionFlag, level, format1, format2, format3, format4, format5, reportObjects, rulers, report)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Writes one summary table from a SolveDesign result table: headings and column titles once,
    ''' then one packed row per stage, then footers and the table finish. firstPass zero gives the
    ''' hypothesis-form title and null and alternative lines; any other value gives the effect-based
    ''' title and the plain means and difference.
    ''' </summary>
    Private Sub WriteSummaryReport(ByRef firstPass As Integer, ByRef lookIndex As Integer, ByRef numStages As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rowCounter As Integer,
            ByRef lowerValue As Double, ByRef upperValue As Double, ByRef lowerAux As Double, ByRef upperAux As Double, ByRef pointCount As Integer,
            ByRef seedValue As Double, ByRef seedRandom As Boolean, ByRef panel As PASS_2025.PanelFrm, ByRef gsMeans As BoundaryCalculator.GSMeanType,
            ByRef resultSelector As Integer, ByRef missingValue As Double, ByRef format1 As String, ByRef format2 As String, ByRef format3 As String, ByRef format4 As String,
            ByRef table As Object(,), ByRef rulers As PassStructures.RulerType(), ByRef report As PassStructures.HeType)
        ' meanIndex selects the single design entry in Del, the same index RunAnalysis filled.
        Dim meanIndex As Integer = ConstantTable2.ConstantHashValue(1)
        Dim headerDone As Integer = ConstantTable2.ConstantHashValue(0)

        ' rowCounter is reset so the heading test is true on the first row; headerDone then keeps
        ' the heading from repeating once rowCounter has advanced.
        rowCounter = ConstantTable2.ConstantHashValue(0)
        For row As Integer = ConstantTable2.ConstantHashValue(1) To numStages
            If rowCounter = ConstantTable2.ConstantHashValue(0) Or headerDone = ConstantTable2.ConstantHashValue(0) Then
                headerDone = ConstantTable2.ConstantHashValue(1)
                If firstPass = 0 Then
                    ' The title wording depends on whether the template hypothesis equals
                    ' constant-table entry one.
                    If looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo = ConstantTable2.ConstantHashValue(1) Then
                        ArgumentPacker.SetReportTitle(StringTable.GetString(1572134), ConstantTable2.ConstantHashValue(0), report)
                    Else
                        ArgumentPacker.SetReportTitle(StringTable.GetString(1572185), ConstantTable2.ConstantHashValue(0), report)
                    End If
                Else
                    ' The effect-based title appends the Del entry's Delta converted with CStr, so
                    ' it follows the current culture's number format.
                    ArgumentPacker.SetReportTitle(StringTable.GetString(1588442) & CStr(looks(lookIndex).Del(meanIndex).Delta), ConstantTable2.ConstantHashValue(0), report)
                End If
                ' Headings list the point count, the seed description, the design checks, the
                ' hypothesis label and the margin, in that order.
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1588539), ConstantTable2.ConstantHashValue(0), TextFormatter.FormatValue(pointCount, ConstantTable2.ConstantHashValue(0)), ConstantTable2.ConstantHashValue(0), report, ConstantTable2.ConstantHashValue(12))
                ArgumentPacker.AddSubheading1Indexed(PseudoRandom.DescribeSeed(seedValue, seedRandom, StringTable.GetString(1588590)), ConstantTable2.ConstantHashValue(2), report, ConstantTable2.ConstantHashValue(12))
                BoundaryCalculator.ValidateLookupBindings(looks(ConstantTable2.ConstantHashValue(0)), report)
                BoundaryCalculator.ValidateLookupDesign(resultSelector, looks(ConstantTable2.ConstantHashValue(0)), report)
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1588514), ConstantTable2.ConstantHashValue(0), looks(ConstantTable2.ConstantHashValue(0)).AltHypoStr, ConstantTable2.ConstantHashValue(0), report, ConstantTable2.ConstantHashValue(12))
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1586329), ConstantTable2.ConstantHashValue(0), looks(ConstantTable2.ConstantHashValue(0)).NoninferiorityMargin, ConstantTable2.ConstantHashValue(0), report, ConstantTable2.ConstantHashValue(12))
                If firstPass = 0 Then
                    ' For hypothesis code one the null line shows the second mean plus the margin,
                    ' otherwise minus it. Example: second mean 10 and margin 2 give 12 or 8.
                    If looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo = ConstantTable2.ConstantHashValue(1) Then
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1586484), ConstantTable2.ConstantHashValue(0),
                            CStr(looks(ConstantTable2.ConstantHashValue(0)).Del(meanIndex).SecondMoment) & StringTable.GetString(1586473) & CStr(looks(ConstantTable2.ConstantHashValue(0)).Del(meanIndex).SecondMoment) & StringTable.GetString(1586457) & CStr(looks(ConstantTable2.ConstantHashValue(0)).NoninferiorityMargin) & StringTable.GetString(1580859) & CStr(looks(ConstantTable2.ConstantHashValue(0)).Del(meanIndex).SecondMoment + looks(ConstantTable2.ConstantHashValue(0)).NoninferiorityMargin),
                            ConstantTable2.ConstantHashValue(0), report, ConstantTable2.ConstantHashValue(12))
                    Else
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1586484), ConstantTable2.ConstantHashValue(0),
                            CStr(looks(ConstantTable2.ConstantHashValue(0)).Del(meanIndex).SecondMoment) & StringTable.GetString(1580863) & CStr(looks(ConstantTable2.ConstantHashValue(0)).Del(meanIndex).SecondMoment) & StringTable.GetString(1581039) & CStr(looks(ConstantTable2.ConstantHashValue(0)).NoninferiorityMargin) & StringTable.GetString(1580859) & CStr(looks(ConstantTable2.ConstantHashValue(0)).Del(meanIndex).SecondMoment - looks(ConstantTable2.ConstantHashValue(0)).NoninferiorityMargin),
                            ConstantTable2.ConstantHashValue(0), report, ConstantTable2.ConstantHashValue(12))
                    End If
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1597691), ConstantTable2.ConstantHashValue(0), looks(ConstantTable2.ConstantHashValue(0)).Del(meanIndex).SecondMoment, ConstantTable2.ConstantHashValue(0), report, ConstantTable2.ConstantHashValue(12))
                    ' The alternative line shows the margin with its sign flipped for the second
                    ' hypothesis form.
                    If looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo = ConstantTable2.ConstantHashValue(1) Then
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1602129), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1602115) & CStr(looks(ConstantTable2.ConstantHashValue(0)).NoninferiorityMargin), ConstantTable2.ConstantHashValue(0), report, ConstantTable2.ConstantHashValue(12))
                    Else
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1602129), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1602236) & CStr(-looks(ConstantTable2.ConstantHashValue(0)).NoninferiorityMargin), ConstantTable2.ConstantHashValue(0), report, ConstantTable2.ConstantHashValue(12))
                    End If
                Else
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1586484), ConstantTable2.ConstantHashValue(0), looks(ConstantTable2.ConstantHashValue(0)).Del(meanIndex).FirstMoment, ConstantTable2.ConstantHashValue(0), report, ConstantTable2.ConstantHashValue(12))
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1597691), ConstantTable2.ConstantHashValue(0), looks(ConstantTable2.ConstantHashValue(0)).Del(meanIndex).SecondMoment, ConstantTable2.ConstantHashValue(0), report, ConstantTable2.ConstantHashValue(12))
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1602129), ConstantTable2.ConstantHashValue(0), looks(ConstantTable2.ConstantHashValue(0)).Del(meanIndex).Delta, ConstantTable2.ConstantHashValue(0), report, ConstantTable2.ConstantHashValue(12))
                End If
                ' Both sigmas are printed from gsMeans at index 0, which RunAnalysis set from the
                ' input sigmas.
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1602482), ConstantTable2.ConstantHashValue(0), gsMeans.Sigma1(ConstantTable2.ConstantHashValue(0)), ConstantTable2.ConstantHashValue(0), report, ConstantTable2.ConstantHashValue(12))
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1592541), ConstantTable2.ConstantHashValue(0), gsMeans.Sigma2(ConstantTable2.ConstantHashValue(0)), ConstantTable2.ConstantHashValue(0), report, ConstantTable2.ConstantHashValue(12))
                ' Column titles depend on the design family. For three design codes this block
                ' first sets the template hypothesis to constant-table entry two; that change
                ' stays on looks(0), so the second summary call and later code see it.
                Select Case looks(ConstantTable2.ConstantHashValue(0)).GSDesign - ConstantTable2.ConstantHashValue(1)
                    Case 0
                        ArgumentPacker.AddColumnTitlesFive("", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), StringTable.GetString(1591482), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1591469), ConstantTable2.ConstantHashValue(0), report)
                        ArgumentPacker.AddColumnTitlesFive(StringTable.GetString(1591637), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1591798), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1592098), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1591469), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1592230), ConstantTable2.ConstantHashValue(0), report)
                    Case 1, 2
                        If looks(ConstantTable2.ConstantHashValue(0)).GSDesign = ConstantTable2.ConstantHashValue(2) Then
                            looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo = ConstantTable2.ConstantHashValue(2)
                        End If
                        ArgumentPacker.AddColumnTitlesFive("", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), StringTable.GetString(1592307), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1595581), ConstantTable2.ConstantHashValue(0), report)
                        ArgumentPacker.AddColumnTitlesSeven(StringTable.GetString(1591637), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1591798), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1592098), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1591469), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1592230), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1591469), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1592230), ConstantTable2.ConstantHashValue(0), report)
                    Case 3
                        ArgumentPacker.AddColumnTitlesFive("", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), StringTable.GetString(1595551), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1595645), ConstantTable2.ConstantHashValue(0), report)
                        ArgumentPacker.AddColumnTitlesSeven(StringTable.GetString(1591637), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1591798), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1592098), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1591469), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1592230), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1591469), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1592230), ConstantTable2.ConstantHashValue(0), report)
                    Case 4, 5
                        If looks(ConstantTable2.ConstantHashValue(0)).GSDesign = ConstantTable2.ConstantHashValue(15) Then
                            looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo = ConstantTable2.ConstantHashValue(2)
                        End If
                        ' The eight-column title row chooses between two label pairs by the
                        ' possibly changed hypothesis.
                        If looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo = ConstantTable2.ConstantHashValue(2) Then
                            ArgumentPacker.AddColumnTitlesEight("", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), StringTable.GetString(1595884), ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), StringTable.GetString(1595929), ConstantTable2.ConstantHashValue(0), report)
                        Else
                            ArgumentPacker.AddColumnTitlesEight("", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), StringTable.GetString(1596027), ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), StringTable.GetString(1596094), ConstantTable2.ConstantHashValue(0), report)
                        End If
                        ArgumentPacker.AddColumnTitlesTen("", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), StringTable.GetString(1592307), ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), StringTable.GetString(1617895), ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), StringTable.GetString(1616046), ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), StringTable.GetString(1616019), ConstantTable2.ConstantHashValue(0), report)
                        ArgumentPacker.AddColumnTitlesEleven(StringTable.GetString(1591637), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1591798), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1592098), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1616114), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1616118), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1616114), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1616118), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1616114), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1616118), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1616114), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1616118), ConstantTable2.ConstantHashValue(0), report)
                    Case 6
                        ArgumentPacker.AddColumnTitlesFive("", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), StringTable.GetString(1595551), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1595645), ConstantTable2.ConstantHashValue(0), report)
                        ArgumentPacker.AddColumnTitlesSeven(StringTable.GetString(1591637), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1591798), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1592098), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1591469), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1592230), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1591469), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1592230), ConstantTable2.ConstantHashValue(0), report)
                    Case 7, 8
                        If looks(ConstantTable2.ConstantHashValue(0)).GSDesign = ConstantTable2.ConstantHashValue(24) Then
                            looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo = ConstantTable2.ConstantHashValue(2)
                        End If
                        If looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo = ConstantTable2.ConstantHashValue(2) Then
                            ArgumentPacker.AddColumnTitlesEight("", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), StringTable.GetString(1595884), ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), StringTable.GetString(1595929), ConstantTable2.ConstantHashValue(0), report)
                        Else
                            ArgumentPacker.AddColumnTitlesEight("", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), StringTable.GetString(1596027), ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), StringTable.GetString(1596094), ConstantTable2.ConstantHashValue(0), report)
                        End If
                        ArgumentPacker.AddColumnTitlesTen("", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), StringTable.GetString(1592307), ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), StringTable.GetString(1617895), ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), StringTable.GetString(1616046), ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), StringTable.GetString(1616019), ConstantTable2.ConstantHashValue(0), report)
                        ArgumentPacker.AddColumnTitlesEleven(StringTable.GetString(1591637), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1591798), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1592098), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1616114), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1616118), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1616114), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1616118), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1616114), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1616118), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1616114), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1616118), ConstantTable2.ConstantHashValue(0), report)
                End Select
            End If
            ' Each stage adds one row; the table is read by the loop variable, so it must hold
            ' numStages rows starting at the constant-table index one.
            rowCounter += ConstantTable2.ConstantHashValue(1)
            ' Rows are packed from fixed table columns, and the column set must match the titles
            ' written above: five for case 0, seven for cases 1 to 3 and 6, and eleven for cases
            ' 4, 5, 7 and 8.
            Select Case looks(ConstantTable2.ConstantHashValue(0)).GSDesign - ConstantTable2.ConstantHashValue(1)
                Case 0
                    ArgumentPacker.PackConvertedFive(table(row, ConstantTable2.ConstantHashValue(0)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(1)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(2)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(7)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(15)), ConstantTable2.ConstantHashValue(0), report, "", ConstantTable2.ConstantHashValue(0))
                Case 1, 2
                    ArgumentPacker.PackConvertedSeven(table(row, ConstantTable2.ConstantHashValue(0)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(1)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(2)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(7)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(15)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(8)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(6)), ConstantTable2.ConstantHashValue(0), report, "", ConstantTable2.ConstantHashValue(0))
                Case 3
                    ArgumentPacker.PackConvertedSeven(table(row, ConstantTable2.ConstantHashValue(0)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(1)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(2)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(7)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(15)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(8)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(6)), ConstantTable2.ConstantHashValue(0), report, "", ConstantTable2.ConstantHashValue(0))
                Case 4, 5
                    ArgumentPacker.PackConvertedEleven(table(row, ConstantTable2.ConstantHashValue(0)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(1)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(2)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(7)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(15)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(8)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(6)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(24)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(25)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(4)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(3)), ConstantTable2.ConstantHashValue(0), report, "", ConstantTable2.ConstantHashValue(0))
                Case 6
                    ArgumentPacker.PackConvertedSeven(table(row, ConstantTable2.ConstantHashValue(0)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(1)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(2)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(7)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(15)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(8)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(6)), ConstantTable2.ConstantHashValue(0), report, "", ConstantTable2.ConstantHashValue(0))
                Case 7, 8
                    ArgumentPacker.PackConvertedEleven(table(row, ConstantTable2.ConstantHashValue(0)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(1)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(2)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(7)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(15)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(8)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(6)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(24)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(25)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(4)), ConstantTable2.ConstantHashValue(0), table(row, ConstantTable2.ConstantHashValue(3)), ConstantTable2.ConstantHashValue(0), report, "", ConstantTable2.ConstantHashValue(0))
            End Select
        Next
        ' Footers start with a fixed note; resultSelector equal to constant-table entry one adds
        ' two more fixed notes, otherwise the two auxiliary values from SolveDesign are printed
        ' after their labels.
        ArgumentPacker.AddFooter1Indexed(StringTable.GetString(1614942), ConstantTable2.ConstantHashValue(0), report, ConstantTable2.ConstantHashValue(0))
        If resultSelector = ConstantTable2.ConstantHashValue(1) Then
            ArgumentPacker.AddFooter1Indexed("", ConstantTable2.ConstantHashValue(0), report, ConstantTable2.ConstantHashValue(0))
            ArgumentPacker.AddFooter1Indexed(StringTable.GetString(1615205), ConstantTable2.ConstantHashValue(0), report, ConstantTable2.ConstantHashValue(0))
            ArgumentPacker.AddFooter1Indexed(StringTable.GetString(1615237), ConstantTable2.ConstantHashValue(0), report, ConstantTable2.ConstantHashValue(0))
        Else
            ArgumentPacker.AddFooter1Indexed("", ConstantTable2.ConstantHashValue(0), report, ConstantTable2.ConstantHashValue(0))
            ArgumentPacker.AddFooter1Indexed(StringTable.GetString(1621991) & CStr(lowerAux), ConstantTable2.ConstantHashValue(0), report, ConstantTable2.ConstantHashValue(0))
            ArgumentPacker.AddFooter1Indexed(StringTable.GetString(1621959) & CStr(upperAux), ConstantTable2.ConstantHashValue(0), report, ConstantTable2.ConstantHashValue(0))
        End If
        ' FinishReportTable closes the table with settings taken from the constant table.
        ArgumentPacker.FinishReportTable(report, ConstantTable2.ConstantHashValue(1), -1, "", "", ConstantTable2.ConstantHashValue(0), CType(ConstantTable2.ConstantHashValue(0), PASS_2025.Enums._Precision), ConstantTable2.ConstantSetting(0), ConstantTable2.ConstantSetting(1), ConstantTable2.ConstantSetting(2), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSetting(2), ConstantTable2.ConstantSetting(2), ConstantTable2.ConstantSetting(2), ConstantTable2.ConstantSetting(2), ConstantTable2.ConstantSetting(1), ConstantTable2.ConstantSetting(1), ConstantTable2.ConstantSetting(1), ConstantTable2.ConstantSetting(2), ConstantTable2.ConstantSetting(2))
    End Sub

    ''' <summary>
    ''' Returns an empty string when count is at most limit, and the value formatted with pattern
    ''' when count is above limit and the value differs from a constant-table marker. When count is
    ''' above limit and the value equals the marker, the result keeps its default, Nothing. Example:
    ''' count 3 and limit 5 give an empty string whatever the value.
    ''' </summary>
    Private Function FormatIfAbove(ByRef count As Integer, ByRef limit As Integer, ByRef value As Double, ByRef pattern As String) As String
        If count <= limit Then
            FormatIfAbove = ""
        ElseIf value <> ConstantTable2.ConstantKeyValue(9) Then
            FormatIfAbove = TextFormatter.FormatWithPattern(value, pattern)
        End If
    End Function

    ''' <summary>
    ''' Sets line direction flags in the chart's GSParms for each boundary line the design draws.
    ''' Cases 0, 2, 3, 5, 6 and 8 read the template hypothesis, and a hypothesis matching neither
    ''' tested code leaves their flags untouched; cases 1, 4 and 7 set fixed directions. Slots not
    ''' named for a design keep their values.
    ''' </summary>
    Private Sub SetLineDirections(ByRef parms As ChartModel.SpInParmsType, ByRef looks As BoundaryCalculator.LookType())
        With parms.GSParms
            Dim hypothesis As Integer = looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo
            Select Case looks(ConstantTable2.ConstantHashValue(0)).GSDesign - ConstantTable2.ConstantHashValue(1)
                Case 0
                    Select Case hypothesis
                        Case ConstantTable2.ConstantHashValue(1)
                            .LineUpDown(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantHashValue(0)
                        Case ConstantTable2.ConstantHashValue(2)
                            .LineUpDown(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantHashValue(1)
                    End Select
                ' In these fixed-direction cases RunAnalysis forces the hypothesis to the
                ' constant-table base entry, so the flags do not depend on it.
                Case 1
                    .LineUpDown(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantHashValue(1)
                    .LineUpDown(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantHashValue(0)
                Case 2
                    Select Case hypothesis
                        Case ConstantTable2.ConstantHashValue(1)
                            .LineUpDown(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantHashValue(0)
                            .LineUpDown(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantHashValue(1)
                        Case ConstantTable2.ConstantHashValue(2)
                            .LineUpDown(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantHashValue(1)
                            .LineUpDown(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantHashValue(0)
                    End Select
                Case 3
                    Select Case hypothesis
                        Case ConstantTable2.ConstantHashValue(1)
                            .LineUpDown(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantHashValue(0)
                            .LineUpDown(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantHashValue(1)
                        Case ConstantTable2.ConstantHashValue(2)
                            .LineUpDown(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantHashValue(1)
                            .LineUpDown(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantHashValue(0)
                    End Select
                ' Case 4 sets four lines at once: the two lines set one way and the other two the
                ' opposite way, matching the mirrored bounds RunAnalysis stores for this design.
                Case 4
                    .LineUpDown(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantHashValue(1)
                    .LineUpDown(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantHashValue(0)
                    .LineUpDown(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantHashValue(0)
                    .LineUpDown(ConstantTable2.ConstantHashValue(15)) = ConstantTable2.ConstantHashValue(1)
                Case 5
                    Select Case hypothesis
                        Case ConstantTable2.ConstantHashValue(1)
                            .LineUpDown(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantHashValue(0)
                            .LineUpDown(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantHashValue(1)
                            .LineUpDown(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantHashValue(1)
                            .LineUpDown(ConstantTable2.ConstantHashValue(15)) = ConstantTable2.ConstantHashValue(0)
                        Case ConstantTable2.ConstantHashValue(2)
                            .LineUpDown(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantHashValue(1)
                            .LineUpDown(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantHashValue(0)
                            .LineUpDown(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantHashValue(0)
                            .LineUpDown(ConstantTable2.ConstantHashValue(15)) = ConstantTable2.ConstantHashValue(1)
                    End Select
                Case 6
                    Select Case hypothesis
                        Case ConstantTable2.ConstantHashValue(1)
                            .LineUpDown(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantHashValue(1)
                        Case ConstantTable2.ConstantHashValue(2)
                            .LineUpDown(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantHashValue(0)
                    End Select
                Case 7
                    .LineUpDown(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantHashValue(0)
                    .LineUpDown(ConstantTable2.ConstantHashValue(15)) = ConstantTable2.ConstantHashValue(1)
                Case 8
                    Select Case hypothesis
                        Case ConstantTable2.ConstantHashValue(1)
                            .LineUpDown(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantHashValue(1)
                            .LineUpDown(ConstantTable2.ConstantHashValue(15)) = ConstantTable2.ConstantHashValue(0)
                        Case ConstantTable2.ConstantHashValue(2)
                            .LineUpDown(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantHashValue(0)
                            .LineUpDown(ConstantTable2.ConstantHashValue(15)) = ConstantTable2.ConstantHashValue(1)
                    End Select
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Copies the design scalars and the four spending functions from one look to another, then
    ''' allocates spending arrays on both looks, each sized from its own NumStages. Because
    ''' NumStages is copied first, both end up sized alike. Stage data such as sample sizes, sigmas,
    ''' information and the Hold fields are not copied.
    ''' </summary>
    Private Sub CopyLookDesign(ByRef source As BoundaryCalculator.LookType, ByRef target As BoundaryCalculator.LookType)
        target.GSDesign = source.GSDesign
        target.NumStages = source.NumStages
        target.NumStagesData = source.NumStagesData
        target.AlternativeHypo = source.AlternativeHypo
        target.Sides = source.Sides
        target.TestAlpha = source.TestAlpha
        target.TestBeta = source.TestBeta
        BoundaryCalculator.CopySpendingFunction(source.BoundaryEfficacySpending, target.BoundaryEfficacySpending)
        BoundaryCalculator.CopySpendingFunction(source.BoundaryHarmSpending, target.BoundaryHarmSpending)
        BoundaryCalculator.CopySpendingFunction(source.BoundaryFutilityEfficacySpending, target.BoundaryFutilityEfficacySpending)
        BoundaryCalculator.CopySpendingFunction(source.BoundaryFutilityHarmSpending, target.BoundaryFutilityHarmSpending)
        ' The source's arrays are allocated too, so calling this with the template as source gives
        ' the template's spending records arrays for NumStages each time.
        BoundaryCalculator.AllocateSpendingArrays(source.NumStages, source.BoundaryEfficacySpending)
        BoundaryCalculator.AllocateSpendingArrays(source.NumStages, source.BoundaryHarmSpending)
        BoundaryCalculator.AllocateSpendingArrays(source.NumStages, source.BoundaryFutilityEfficacySpending)
        BoundaryCalculator.AllocateSpendingArrays(source.NumStages, source.BoundaryFutilityHarmSpending)
        BoundaryCalculator.AllocateSpendingArrays(target.NumStages, target.BoundaryEfficacySpending)
        BoundaryCalculator.AllocateSpendingArrays(target.NumStages, target.BoundaryHarmSpending)
        BoundaryCalculator.AllocateSpendingArrays(target.NumStages, target.BoundaryFutilityEfficacySpending)
        BoundaryCalculator.AllocateSpendingArrays(target.NumStages, target.BoundaryFutilityHarmSpending)
    End Sub

End Module
