Partial Module GroupSequentialDesigner
    ''' <summary>
    ''' Runs one design end to end. It reads inputs from panelValues, builds the boundaries for
    ''' design 1 to 9 into looks, runs the H1 pass and then the H0 pass through hte, and writes the
    ''' reports. Every argument is passed by reference, and many are outputs, including looks,
    ''' zeroBound, boundaryMode, sizeMode, the format strings, decimals, overlapCounts,
    ''' subjectCounts and errorMessage. When errorMessage is set, the sub returns with looks only
    ''' partly filled.
    ''' </summary>
    Private Sub RunDesign(ByRef solveFor As Integer, ByRef targetPower As Double, ByRef searchMode As Integer, ByRef timeOption As Integer,
                          ByRef dropoutHazard1 As Double, ByRef dropoutHazard2 As Double, ByRef accrualTime As Double, ByRef totalTime As Double,
                          ByRef hazardMode As Integer, ByRef medianTime As Double, ByRef hazardRate As Double, ByRef lookTimes() As Double,
                          ByRef mean1 As Double, ByRef mean2 As Double, ByRef margin As Double, ByRef sigma1 As Double, ByRef sigma2 As Double,
                          ByRef alpha As Double, ByRef n1 As Double, ByRef n2 As Double, ByRef secondResultA As Double, ByRef secondResultB As Double,
                          ByRef firstResultA As Double, ByRef firstResultB As Double, ByRef firstResult As Double, ByRef secondResult As Double,
                          ByRef zeroBound As Double, ByRef iterationLimit As Integer, ByRef tolerance As Double, ByRef precision As Double,
                          ByRef decimals As Double, ByRef mean1Copy As Double, ByRef looks() As BoundaryCalculator.LookType,
                          ByRef stageTotal As Integer, ByRef scheduleStart As Integer, ByRef lookIndex As Integer, ByRef scheduleCount As Integer,
                          ByRef simulationCount As Integer, ByRef seedValue As Double, ByRef useSeed As Boolean, ByRef overlapCounts() As Integer,
                          ByRef subjectCounts() As Integer, ByRef errorMessage As String, ByRef optionValue As Integer,
                          ByRef reportSummary As Integer, ByRef reportDetails As Integer, ByRef reportBoundaries As Integer,
                          ByRef reportAlphaSpending As Integer, ByRef reportBetaSpending As Integer, ByRef panelValues() As PassStructures.PanelObjType,
                          ByRef reportCells() As Object, ByRef plotCount As Integer, ByRef resultIndex As Integer,
                          ByRef sections() As PassStructures.SectionListType, ByRef boundaryMode As Integer, ByRef sizeMode As Integer,
                          ByRef formatStage As String, ByRef formatInfo As String, ByRef formatBound As String, ByRef formatProb As String,
                          ByRef formatPower As String, ByRef formatCount As String, ByRef formatMean As String, ByRef formatAlpha As String,
                          ByRef formatDelta As String, ByRef formatSigma As String, ByRef formatBeta As String,
                          ByRef testAlpha As Double, ByRef testBeta As Double, ByRef plotTitles() As String,
                          ByRef subjects() As BoundaryCalculator.GSSubjectType, ByRef groupSeq As BoundaryCalculator.GroupSequentialType,
                          ByRef gsMean As BoundaryCalculator.GSMeanType, ByRef rulers() As PassStructures.RulerType,
                          ByRef panel As PASS_2025.PanelFrm, ByRef header As PassStructures.HeType)
        ' resultA and resultB are shared by both hte passes. Each pass overwrites them, so the
        ' summary calls at the end of the sub receive whatever the last pass left in them. The
        ' first* and second* outputs are copied out right after each pass so the H1 values are not
        ' lost.
        Dim resultA, resultB As Double
        ' Each table is filled by its own hte pass. ReportSummary then prints it row by row, from
        ' row 1 to stageTotal, and htg receives it as well.
        Dim tableH1(,), tableH0(,) As Object
        ' Element 0 of each count array is never read by ReportSummary, which sums and lists only
        ' elements 1 to stageTotal.
        Dim countsH1(), countsH0() As Integer
        ' These four arrays only travel from the hte pass that fills them to the htg call for the
        ' same hypothesis. RunDesign itself never reads an element of them.
        Dim valuesH1a(), valuesH1b(), valuesH0a(), valuesH0b() As Double
        ' The statistics are filled by the hte passes. They are handed unchanged to ReportSummary
        ' and htg with the matching hypothesis flag, H1 first and then H0.
        Dim statH1a, statH1b, statH0a, statH0b As Double
        ' Declared As Object, so the comparisons of timingMode with 0 and 1 further down are
        ' resolved at run time from whatever type the panel value holds, not checked when the code
        ' is compiled.
        Dim timingMode As Object
        ' stage walks the per-stage arrays, from 1 to NumStages, or from 0 in design 2. stagePos
        ' drives the clearing of overlapCounts and the overlap rescans of designs 5, 6, 8 and 9.
        Dim stage, stagePos As Integer
        ' futilityParm is set only in designs 4 to 9, where it takes the alpha position in the
        ' futility qnz calls. hazard is set once, just before the hte passes, and then reused by
        ' hsw.
        Dim futilityParm, hazard As Double
        Dim resultRow As Integer
        ' These receive the number of values each ParseNumbersInRange call found. They are cleared
        ' just before the calls.
        Dim parsedCount1, parsedCount2 As Integer
        Dim parsedValues1(1), parsedValues2(1) As Double
        Dim parseError1, parseError2 As String
        Dim deltaText, sigmaText As String
        ' timingStatus is set only on the timingMode 1 path, where NormalizeValues reports through
        ' it whether the timing list could be used.
        Dim timingStatus As Integer
        ' copyIndex runs over every slot, 0 to stageTotal + 1, whenever a solved work copy is
        ' cloned back over looks.
        Dim copyIndex As Integer
        ' Each design branch ReDims only the work arrays it uses. Designs 1 and 2 use workLooks.
        ' Design 3 uses efficacy and harm copies. Designs 4, 5, 7 and 8 use efficacy and futility
        ' copies. Designs 6 and 9 use all four kinds.
        Dim workLooks(), efficacyLooks(), futilityLooks(), harmLooks(), harmFutilityLooks() As BoundaryCalculator.LookType
        ' plotRulers is local to the plot step. The shared rulers array passed in by the caller is
        ' what every other report call receives.
        Dim plotRulers() As PassStructures.RulerType

        ' looks is sized 0 to stageCount + 1. Index 0 is the design template, 1 to stageCount are
        ' the looks, and every clone loop also covers the extra slot.
        Dim stageCount As Integer = CInt(panelValues(ConstantTable2.ConstantHashValue(1637)).ValueArray(0))
        ' CInt rounds half to even, so a panel entry of 2.5 gives 2 stages and 3.5 gives 4.
        ' stageCount then sizes looks here and every per-stage array further down. ReDim without
        ' Preserve also throws away whatever looks held from an earlier call, so nothing from a
        ' previous design survives into this run.
        ReDim looks(stageCount + 1)
        ' zeroBound is an output. The design 6 and 9 overlap tests compare bound magnitudes
        ' against it, and it is also passed to hte, hti and every report writer.
        zeroBound = ConstantTable2.ConstantKeyValue(20)
        ' Each format string follows the same pattern: the text in its own panel slot plus
        ' decimals, handed to BuildNumberFormat. The strings are returned to the caller and passed
        ' to hte, hsw and the report writers.
        formatMean = TextFormatter.BuildNumberFormat(panelValues(ConstantTable2.ConstantHashValue(1711)).ValueArray(0), decimals)
        formatBound = TextFormatter.BuildNumberFormat(panelValues(ConstantTable2.ConstantHashValue(1712)).ValueArray(0), decimals)
        formatSigma = TextFormatter.BuildNumberFormat(panelValues(ConstantTable2.ConstantHashValue(1709)).ValueArray(0), decimals)
        formatDelta = TextFormatter.BuildNumberFormat(panelValues(ConstantTable2.ConstantHashValue(1264)).ValueArray(0), decimals)
        formatInfo = TextFormatter.BuildNumberFormat(panelValues(ConstantTable2.ConstantHashValue(1713)).ValueArray(0), decimals)
        formatPower = TextFormatter.BuildNumberFormat(panelValues(ConstantTable2.ConstantHashValue(1714)).ValueArray(0), decimals)
        formatCount = TextFormatter.BuildNumberFormat(panelValues(ConstantTable2.ConstantHashValue(1985)).ValueArray(0), decimals)
        formatStage = TextFormatter.BuildNumberFormat(panelValues(ConstantTable2.ConstantHashValue(1715)).ValueArray(0), decimals)
        formatAlpha = TextFormatter.BuildNumberFormat(panelValues(ConstantTable2.ConstantHashValue(1718)).ValueArray(0), decimals)
        formatProb = TextFormatter.BuildNumberFormat(panelValues(ConstantTable2.ConstantHashValue(1716)).ValueArray(0), decimals)
        formatBeta = TextFormatter.BuildNumberFormat(panelValues(ConstantTable2.ConstantHashValue(1717)).ValueArray(0), decimals)
        ' VarEstType is fixed at 1 for every design. Only CCType, ZeroMethod and ZeroValue on
        ' gsMean come from the panel.
        gsMean.VarEstType = 1
        ' CInt converts the panel entry, rounding half to even if it is not already whole.
        gsMean.CCType = CInt(panelValues(ConstantTable2.ConstantHashValue(1630)).ValueArray(0))
        gsMean.ZeroMethod = CInt(panelValues(ConstantTable2.ConstantHashValue(1986)).ValueArray(0))
        ' AbsoluteNumber makes ZeroValue a magnitude, so entries of -0.5 and 0.5 give the same
        ' value on gsMean.
        gsMean.ZeroValue = NumericHelpers.AbsoluteNumber(panelValues(ConstantTable2.ConstantHashValue(1521)).ValueArray(0))
        ' boundaryMode reaches every qnz call. In design 3 it decides whether solved bounds are
        ' negated onto the opposite side. In designs 3, 6 and 9 it also sets how many spending
        ' tables are reported.
        boundaryMode = CInt(panelValues(ConstantTable2.ConstantHashValue(1652)).ValueArray(0))
        ' The panel choice is zero-based, and the +1 makes it one-based before the remapping
        ' below.
        looks(0).GSDesign = CInt(panelValues(ConstantTable2.ConstantHashValue(1645)).ValueArray(0) + 1)
        ' CInt rounds half to even here too. A result below 2 is replaced on the next lines, so
        ' hte always receives a count of at least that replacement value.
        simulationCount = CInt(panelValues(ConstantTable2.ConstantHashValue(1695)).ValueArray(0))
        ' Fewer than 2 simulations is replaced by ConstantHashValue(541).
        If simulationCount < 2 Then
            ' ConstantHashValue, not ConstantKeyValue, supplies this default simulation count.
            simulationCount = ConstantTable2.ConstantHashValue(541)
        End If
        ' sizeMode picks resultA when it is 0 and resultB for any other value after each hte pass.
        ' It is also passed into hte and, as designMode, into ReportSummary.
        sizeMode = CInt(panelValues(ConstantTable2.ConstantHashValue(1699)).ValueArray(0))
        ' Panel values 1, 2 and 3 become designs 1, 4 and 7. Any other value is kept as read, so
        ' designs 2, 3, 5, 6, 8 and 9 only arise when the value already equals them.
        Select Case looks(0).GSDesign
            Case 1
                looks(0).GSDesign = 1
            Case 2
                looks(0).GSDesign = 4
            Case 3
                looks(0).GSDesign = 7
        End Select
        ' Each report flag is tested only for nonzero further down. A flag of 0 skips that section
        ' entirely, while ReportSummary and htg run whatever these flags say.
        reportSummary = CInt(panelValues(ConstantTable2.ConstantHashValue(1703)).ValueArray(0))
        reportDetails = CInt(panelValues(ConstantTable2.ConstantHashValue(1704)).ValueArray(0))
        reportBoundaries = CInt(panelValues(ConstantTable2.ConstantHashValue(1705)).ValueArray(0))
        reportAlphaSpending = CInt(panelValues(ConstantTable2.ConstantHashValue(1706)).ValueArray(0))
        reportBetaSpending = CInt(panelValues(ConstantTable2.ConstantHashValue(1707)).ValueArray(0))
        ' Designs 1, 4 and 7 read the hypothesis from slot 670, set optionValue to 1 and pass the
        ' hypothesis on to gsMean. Designs 2, 5 and 8 force AlternativeHypo to 0. Designs 3, 6 and
        ' 9 read slot 1649 instead. Every design except 1, 4 and 7 uses optionValue 2 and gives
        ' gsMean an AltHypoBasic of 0.
        Select Case looks(0).GSDesign
            Case 1
                ' The +1 turns the zero-based panel choice into a one-based hypothesis. For
                ' example, a panel value of 1 gives AlternativeHypo 2, which the side-count switch
                ' below treats like 1 apart from the label.
                looks(0).AlternativeHypo = CInt(panelValues(ConstantTable2.ConstantHashValue(670)).ValueArray(0) + 1)
                ' optionValue is an output and is also passed to every qnz call below, so it has
                ' to be set here, before the spending records are built.
                optionValue = 1
                gsMean.AltHypoBasic = looks(0).AlternativeHypo
            Case 2
                looks(0).AlternativeHypo = 0
                optionValue = 2
                gsMean.AltHypoBasic = 0
            Case 3
                ' Slot 1649 is a separate panel choice from slot 670. The same +1 shift applies,
                ' so 0 becomes 1 and 1 becomes 2.
                looks(0).AlternativeHypo = CInt(panelValues(ConstantTable2.ConstantHashValue(1649)).ValueArray(0) + 1)
                optionValue = 2
                gsMean.AltHypoBasic = 0
            Case 4
                looks(0).AlternativeHypo = CInt(panelValues(ConstantTable2.ConstantHashValue(670)).ValueArray(0) + 1)
                optionValue = 1
                gsMean.AltHypoBasic = looks(0).AlternativeHypo
            Case 5
                looks(0).AlternativeHypo = 0
                optionValue = 2
                gsMean.AltHypoBasic = 0
            Case 6
                looks(0).AlternativeHypo = CInt(panelValues(ConstantTable2.ConstantHashValue(1649)).ValueArray(0) + 1)
                optionValue = 2
                gsMean.AltHypoBasic = 0
            Case 7
                looks(0).AlternativeHypo = CInt(panelValues(ConstantTable2.ConstantHashValue(670)).ValueArray(0) + 1)
                optionValue = 1
                gsMean.AltHypoBasic = looks(0).AlternativeHypo
            Case 8
                looks(0).AlternativeHypo = 0
                optionValue = 2
                gsMean.AltHypoBasic = 0
            Case 9
                looks(0).AlternativeHypo = CInt(panelValues(ConstantTable2.ConstantHashValue(1649)).ValueArray(0) + 1)
                optionValue = 2
                gsMean.AltHypoBasic = 0
        End Select
        ' This must be saved before any CopyLooks* call, because those calls set AlternativeHypo
        ' to 2 on every work copy. The clone-back loops in each design branch read this Hold field
        ' to restore the value.
        looks(0).AlternativeHypoHold = looks(0).AlternativeHypo
        ' AlternativeHypo 0 takes the ConstantKeyValue(8) side count, and 1 or 2 take
        ' ConstantKeyValue(0). Any other value leaves Sides and AltHypoStr as they were.
        Select Case looks(0).AlternativeHypo
            Case 0
                looks(0).Sides = ConstantTable2.ConstantKeyValue(8)
                ' AltHypoStr is printed later by ReportSummary in its heading block, once per
                ' summary table.
                looks(0).AltHypoStr = StringTable.GetString(1067159)
            Case 1
                looks(0).Sides = ConstantTable2.ConstantKeyValue(0)
                looks(0).AltHypoStr = StringTable.GetString(1067308)
            Case 2
                looks(0).Sides = ConstantTable2.ConstantKeyValue(0)
                looks(0).AltHypoStr = StringTable.GetString(1067291)
        End Select
        ' Designs 3, 6 and 9 overwrite the text chosen just above with one shared string, whatever
        ' AlternativeHypo is.
        Select Case looks(0).GSDesign
            Case 3
                looks(0).AltHypoStr = StringTable.GetString(1067279)
            Case 6
                looks(0).AltHypoStr = StringTable.GetString(1067279)
            Case 9
                looks(0).AltHypoStr = StringTable.GetString(1067279)
        End Select

        ' Only looks(0) receives the means, margin and Del entry here. CopyLookSettings does not
        ' copy these fields to looks 1 and up.
        With looks(0)
            .Mean1Design = mean1
            .Mean2Design = mean2
            .NoninferiorityMargin = margin
            ' The design difference is group 1 minus group 2. For example, means 10 and 8 give a
            ' DeltaDesign of 2, and DeltaData and Delta copy it.
            .DeltaDesign = .Mean1Design - .Mean2Design
            .DeltaData = .DeltaDesign
            ' The counts and error texts are reset before the calls because ParseNumbersInRange
            ' receives them by reference and writes its results into them.
            parsedCount1 = 0
            parsedCount2 = 0
            parseError1 = ""
            parseError2 = ""
            ' CStr turns the panel entries into text. Both texts are parsed with the same
            ' separator string and the same ConstantKeyValue(140) to ConstantKeyValue(141) range.
            deltaText = CStr(panelValues(ConstantTable2.ConstantHashValue(1987)).ValueArray(0))
            sigmaText = CStr(panelValues(ConstantTable2.ConstantHashValue(1988)).ValueArray(0))
            DelimitedTextParser.ParseNumbersInRange(deltaText, StringTable.GetString(1068012), ConstantTable2.ConstantKeyValue(140), ConstantTable2.ConstantKeyValue(141), parsedCount1, parsedValues1, parseError1)
            DelimitedTextParser.ParseNumbersInRange(sigmaText, StringTable.GetString(1068012), ConstantTable2.ConstantKeyValue(140), ConstantTable2.ConstantKeyValue(141), parsedCount2, parsedValues2, parseError2)
            ' Only one difference is carried. ReDim .Del(1) creates slots 0 and 1, and everything
            ' downstream reads Del(1), including Del(1).EffectiveBoundUp after the boundaries are
            ' built.
            .iDelRptId = 1
            ' NumDels and iDelRptId both point at entry 1, the only difference entry that is
            ' filled.
            .NumDels = 1
            ' ReDim without Preserve creates fresh entries 0 and 1. Only entry 1 is filled below,
            ' so Del(0) keeps default values.
            ReDim .Del(.NumDels)
            .Del(1).Delta = .DeltaDesign
            ' FirstMoment and SecondMoment hold the two design means. ReportSummary prints both
            ' and builds its H0 bound line from SecondMoment and the margin.
            .Del(1).FirstMoment = .Mean1Design
            .Del(1).SecondMoment = .Mean2Design
            .DelDesignFlag = 1
        End With
        ' Delta on the record itself also mirrors DeltaDesign. It is set outside the With block
        ' but from the same value.
        looks(0).Delta = looks(0).DeltaDesign

        ' mean1Copy is an output taken from the entered mean. Nothing later in the sub changes it.
        mean1Copy = mean1
        ' The format strings above were built with the decimals value passed in. Reassigning it
        ' here only affects code that reads decimals later.
        decimals = ConstantTable2.ConstantKeyValue(5)
        ' NumStages drives every per-stage loop and array size below. CopyLookSettings copies it
        ' to looks 1 to NumStages, and qnz receives it to size the spending records.
        looks(0).NumStages = stageCount
        Select Case looks(0).GSDesign
            Case 1
                ' The qnz kind pairs are (1,0) for efficacy into BoundaryEfficacySpending, (1,1)
                ' for harm, (2,2) for futility against efficacy and (2,3) for futility against
                ' harm. The efficacy and harm calls pass alpha and fill two slots with
                ' panelValues(0). The futility calls pass futilityParm and read real panel slots
                ' there.
                BoundaryCalculator.qnz(boundaryMode, 1, 0, panelValues(ConstantTable2.ConstantHashValue(1656)), panelValues(ConstantTable2.ConstantHashValue(1658)), panelValues(ConstantTable2.ConstantHashValue(1660)), panelValues(ConstantTable2.ConstantHashValue(1662)), alpha, panelValues(ConstantTable2.ConstantHashValue(1666)), panelValues(0), panelValues(0), panelValues(ConstantTable2.ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, optionValue, errorMessage)
            ' Design 2 builds only the efficacy spending record, with exactly the arguments design
            ' 1 uses.
            Case 2
                BoundaryCalculator.qnz(boundaryMode, 1, 0, panelValues(ConstantTable2.ConstantHashValue(1656)), panelValues(ConstantTable2.ConstantHashValue(1658)), panelValues(ConstantTable2.ConstantHashValue(1660)), panelValues(ConstantTable2.ConstantHashValue(1662)), alpha, panelValues(ConstantTable2.ConstantHashValue(1666)), panelValues(0), panelValues(0), panelValues(ConstantTable2.ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, optionValue, errorMessage)
            Case 3
                ' Design 3 builds two records: efficacy first, then harm.
                BoundaryCalculator.qnz(boundaryMode, 1, 0, panelValues(ConstantTable2.ConstantHashValue(1656)), panelValues(ConstantTable2.ConstantHashValue(1658)), panelValues(ConstantTable2.ConstantHashValue(1660)), panelValues(ConstantTable2.ConstantHashValue(1662)), alpha, panelValues(ConstantTable2.ConstantHashValue(1666)), panelValues(0), panelValues(0), panelValues(ConstantTable2.ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, optionValue, errorMessage)
                ' The harm call reads its own slots 1668 to 1673 but still passes alpha, so both
                ' records are built from the same alpha level.
                BoundaryCalculator.qnz(boundaryMode, 1, 1, panelValues(ConstantTable2.ConstantHashValue(1668)), panelValues(ConstantTable2.ConstantHashValue(1669)), panelValues(ConstantTable2.ConstantHashValue(1670)), panelValues(ConstantTable2.ConstantHashValue(1671)), alpha, panelValues(ConstantTable2.ConstantHashValue(1673)), panelValues(0), panelValues(0), panelValues(ConstantTable2.ConstantHashValue(1672)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryHarmSpending, optionValue, errorMessage)
            Case 4
                ' futilityParm comes from slot 1675, the same slot testBeta is read from further
                ' down.
                futilityParm = NumericHelpers.GetNumberNormalized(panelValues(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.qnz(boundaryMode, 1, 0, panelValues(ConstantTable2.ConstantHashValue(1656)), panelValues(ConstantTable2.ConstantHashValue(1658)), panelValues(ConstantTable2.ConstantHashValue(1660)), panelValues(ConstantTable2.ConstantHashValue(1662)), alpha, panelValues(ConstantTable2.ConstantHashValue(1666)), panelValues(0), panelValues(0), panelValues(ConstantTable2.ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, optionValue, errorMessage)
                ' In the futility call, futilityParm takes the position where the efficacy call
                ' passes alpha. Slots 1683 and 1692 take the two positions where the efficacy call
                ' passes panelValues(0).
                BoundaryCalculator.qnz(boundaryMode, 2, 2, panelValues(ConstantTable2.ConstantHashValue(1676)), panelValues(ConstantTable2.ConstantHashValue(1678)), panelValues(ConstantTable2.ConstantHashValue(1679)), panelValues(ConstantTable2.ConstantHashValue(1680)), futilityParm, panelValues(ConstantTable2.ConstantHashValue(1682)), panelValues(ConstantTable2.ConstantHashValue(1683)), panelValues(ConstantTable2.ConstantHashValue(1692)), panelValues(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, optionValue, errorMessage)
            ' Design 5 makes the same two calls as design 4, efficacy and then futility against
            ' efficacy.
            Case 5
                futilityParm = NumericHelpers.GetNumberNormalized(panelValues(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.qnz(boundaryMode, 1, 0, panelValues(ConstantTable2.ConstantHashValue(1656)), panelValues(ConstantTable2.ConstantHashValue(1658)), panelValues(ConstantTable2.ConstantHashValue(1660)), panelValues(ConstantTable2.ConstantHashValue(1662)), alpha, panelValues(ConstantTable2.ConstantHashValue(1666)), panelValues(0), panelValues(0), panelValues(ConstantTable2.ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, optionValue, errorMessage)
                BoundaryCalculator.qnz(boundaryMode, 2, 2, panelValues(ConstantTable2.ConstantHashValue(1676)), panelValues(ConstantTable2.ConstantHashValue(1678)), panelValues(ConstantTable2.ConstantHashValue(1679)), panelValues(ConstantTable2.ConstantHashValue(1680)), futilityParm, panelValues(ConstantTable2.ConstantHashValue(1682)), panelValues(ConstantTable2.ConstantHashValue(1683)), panelValues(ConstantTable2.ConstantHashValue(1692)), panelValues(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, optionValue, errorMessage)
            ' Design 6 builds all four records in this order: efficacy, harm, futility against
            ' efficacy and futility against harm.
            Case 6
                futilityParm = NumericHelpers.GetNumberNormalized(panelValues(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.qnz(boundaryMode, 1, 0, panelValues(ConstantTable2.ConstantHashValue(1656)), panelValues(ConstantTable2.ConstantHashValue(1658)), panelValues(ConstantTable2.ConstantHashValue(1660)), panelValues(ConstantTable2.ConstantHashValue(1662)), alpha, panelValues(ConstantTable2.ConstantHashValue(1666)), panelValues(0), panelValues(0), panelValues(ConstantTable2.ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, optionValue, errorMessage)
                BoundaryCalculator.qnz(boundaryMode, 1, 1, panelValues(ConstantTable2.ConstantHashValue(1668)), panelValues(ConstantTable2.ConstantHashValue(1669)), panelValues(ConstantTable2.ConstantHashValue(1670)), panelValues(ConstantTable2.ConstantHashValue(1671)), alpha, panelValues(ConstantTable2.ConstantHashValue(1673)), panelValues(0), panelValues(0), panelValues(ConstantTable2.ConstantHashValue(1672)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryHarmSpending, optionValue, errorMessage)
                BoundaryCalculator.qnz(boundaryMode, 2, 2, panelValues(ConstantTable2.ConstantHashValue(1676)), panelValues(ConstantTable2.ConstantHashValue(1678)), panelValues(ConstantTable2.ConstantHashValue(1679)), panelValues(ConstantTable2.ConstantHashValue(1680)), futilityParm, panelValues(ConstantTable2.ConstantHashValue(1682)), panelValues(ConstantTable2.ConstantHashValue(1683)), panelValues(ConstantTable2.ConstantHashValue(1692)), panelValues(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, optionValue, errorMessage)
                ' The futility-harm call shares slot 1692 with the futility-efficacy call and
                ' reads its own slots 1685 to 1691 otherwise.
                BoundaryCalculator.qnz(boundaryMode, 2, 3, panelValues(ConstantTable2.ConstantHashValue(1685)), panelValues(ConstantTable2.ConstantHashValue(1686)), panelValues(ConstantTable2.ConstantHashValue(1687)), panelValues(ConstantTable2.ConstantHashValue(1688)), futilityParm, panelValues(ConstantTable2.ConstantHashValue(1690)), panelValues(ConstantTable2.ConstantHashValue(1691)), panelValues(ConstantTable2.ConstantHashValue(1692)), panelValues(ConstantTable2.ConstantHashValue(1689)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityHarmSpending, optionValue, errorMessage)
            Case 7
                futilityParm = NumericHelpers.GetNumberNormalized(panelValues(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
                ' In designs 7 to 9 the efficacy call's last panel argument is slot 1681, the slot
                ' the futility call also passes. Designs 1 to 6 pass slot 1664 in that position.
                BoundaryCalculator.qnz(boundaryMode, 1, 0, panelValues(ConstantTable2.ConstantHashValue(1656)), panelValues(ConstantTable2.ConstantHashValue(1658)), panelValues(ConstantTable2.ConstantHashValue(1660)), panelValues(ConstantTable2.ConstantHashValue(1662)), alpha, panelValues(ConstantTable2.ConstantHashValue(1666)), panelValues(0), panelValues(0), panelValues(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, optionValue, errorMessage)
                BoundaryCalculator.qnz(boundaryMode, 2, 2, panelValues(ConstantTable2.ConstantHashValue(1676)), panelValues(ConstantTable2.ConstantHashValue(1678)), panelValues(ConstantTable2.ConstantHashValue(1679)), panelValues(ConstantTable2.ConstantHashValue(1680)), futilityParm, panelValues(ConstantTable2.ConstantHashValue(1682)), panelValues(ConstantTable2.ConstantHashValue(1683)), panelValues(ConstantTable2.ConstantHashValue(1692)), panelValues(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, optionValue, errorMessage)
            Case 8
                futilityParm = NumericHelpers.GetNumberNormalized(panelValues(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.qnz(boundaryMode, 1, 0, panelValues(ConstantTable2.ConstantHashValue(1656)), panelValues(ConstantTable2.ConstantHashValue(1658)), panelValues(ConstantTable2.ConstantHashValue(1660)), panelValues(ConstantTable2.ConstantHashValue(1662)), alpha, panelValues(ConstantTable2.ConstantHashValue(1666)), panelValues(0), panelValues(0), panelValues(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, optionValue, errorMessage)
                BoundaryCalculator.qnz(boundaryMode, 2, 2, panelValues(ConstantTable2.ConstantHashValue(1676)), panelValues(ConstantTable2.ConstantHashValue(1678)), panelValues(ConstantTable2.ConstantHashValue(1679)), panelValues(ConstantTable2.ConstantHashValue(1680)), futilityParm, panelValues(ConstantTable2.ConstantHashValue(1682)), panelValues(ConstantTable2.ConstantHashValue(1683)), panelValues(ConstantTable2.ConstantHashValue(1692)), panelValues(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, optionValue, errorMessage)
            Case 9
                futilityParm = NumericHelpers.GetNumberNormalized(panelValues(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.qnz(boundaryMode, 1, 0, panelValues(ConstantTable2.ConstantHashValue(1656)), panelValues(ConstantTable2.ConstantHashValue(1658)), panelValues(ConstantTable2.ConstantHashValue(1660)), panelValues(ConstantTable2.ConstantHashValue(1662)), alpha, panelValues(ConstantTable2.ConstantHashValue(1666)), panelValues(0), panelValues(0), panelValues(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, optionValue, errorMessage)
                ' In design 9 the harm call's last panel argument is slot 1689, shared with the
                ' futility-harm call. Designs 3 and 6 pass slot 1672 in that position.
                BoundaryCalculator.qnz(boundaryMode, 1, 1, panelValues(ConstantTable2.ConstantHashValue(1668)), panelValues(ConstantTable2.ConstantHashValue(1669)), panelValues(ConstantTable2.ConstantHashValue(1670)), panelValues(ConstantTable2.ConstantHashValue(1671)), alpha, panelValues(ConstantTable2.ConstantHashValue(1673)), panelValues(0), panelValues(0), panelValues(ConstantTable2.ConstantHashValue(1689)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryHarmSpending, optionValue, errorMessage)
                BoundaryCalculator.qnz(boundaryMode, 2, 2, panelValues(ConstantTable2.ConstantHashValue(1676)), panelValues(ConstantTable2.ConstantHashValue(1678)), panelValues(ConstantTable2.ConstantHashValue(1679)), panelValues(ConstantTable2.ConstantHashValue(1680)), futilityParm, panelValues(ConstantTable2.ConstantHashValue(1682)), panelValues(ConstantTable2.ConstantHashValue(1683)), panelValues(ConstantTable2.ConstantHashValue(1692)), panelValues(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, optionValue, errorMessage)
                BoundaryCalculator.qnz(boundaryMode, 2, 3, panelValues(ConstantTable2.ConstantHashValue(1685)), panelValues(ConstantTable2.ConstantHashValue(1686)), panelValues(ConstantTable2.ConstantHashValue(1687)), panelValues(ConstantTable2.ConstantHashValue(1688)), futilityParm, panelValues(ConstantTable2.ConstantHashValue(1690)), panelValues(ConstantTable2.ConstantHashValue(1691)), panelValues(ConstantTable2.ConstantHashValue(1692)), panelValues(ConstantTable2.ConstantHashValue(1689)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityHarmSpending, optionValue, errorMessage)
        End Select
        ' errorMessage is checked only after every qnz call in the chosen branch has run, so later
        ' calls still run after an earlier one has set a message. A Nothing message compares as
        ' empty in Visual Basic string comparison and does not stop the run.
        If errorMessage > "" Then
            ' Returning here leaves looks(0) with its design fields and spending records set, but
            ' without per-stage sizes, sigma arrays or information, and with lookTimes not yet
            ' reallocated.
            Return
        End If
        ' FuncID is read again after qnz. FuncParm starts at ConstantKeyValue(5) and is replaced
        ' only for IDs 0 and 6, each from its own panel slot.
        looks(0).BoundaryEfficacySpending.FuncID = CInt(panelValues(ConstantTable2.ConstantHashValue(1656)).ValueArray(0))
        ' This reset means any ID other than 0 or 6 carries ConstantKeyValue(5) as its parameter,
        ' whatever qnz left on the record.
        looks(0).BoundaryEfficacySpending.FuncParm = ConstantTable2.ConstantKeyValue(5)
        Select Case looks(0).BoundaryEfficacySpending.FuncID
            Case 0
                ' GetNumberNormalized reads the panel entry as a number. Slot 1658 feeds ID 0 and
                ' slot 1660 feeds ID 6. These are the same slots the efficacy qnz call received.
                looks(0).BoundaryEfficacySpending.FuncParm = NumericHelpers.GetNumberNormalized(panelValues(ConstantTable2.ConstantHashValue(1658)).ValueArray(0))
            Case 6
                looks(0).BoundaryEfficacySpending.FuncParm = NumericHelpers.GetNumberNormalized(panelValues(ConstantTable2.ConstantHashValue(1660)).ValueArray(0))
        End Select
        ' For IDs 0 and 6 the name embeds FuncParm through Double.ToString, which formats with the
        ' current culture. IDs 7 and above keep whatever Name was already on the record.
        Select Case looks(0).BoundaryEfficacySpending.FuncID
            Case 3
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetString(1067974)
            Case 4
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetString(1066037)
            Case 5
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetString(1066071)
            Case 6
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetString(1065302) & looks(0).BoundaryEfficacySpending.FuncParm.ToString() & StringTable.GetString(1065582)
            Case 0
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetString(1072367) & looks(0).BoundaryEfficacySpending.FuncParm.ToString() & StringTable.GetString(1065582)
            Case 1
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetString(1071939)
            Case 2
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetString(1072047)
            Case 7
        End Select
        ' Slot 1989 is normalized to a number and then converted by CInt, which rounds half to
        ' even.
        looks(0).InitialK = CInt(NumericHelpers.GetNumberNormalized(panelValues(ConstantTable2.ConstantHashValue(1989)).ValueArray(0)))

        ' testAlpha is an output. It goes to hsw, hsz and the alpha spending report, and onto
        ' looks(0) on the next lines.
        testAlpha = alpha
        testBeta = NumericHelpers.GetNumberNormalized(panelValues(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
        looks(0).TestAlpha = testAlpha
        ' The Hold copies keep alpha and beta as entered. The work copies divide TestAlpha, and
        ' the futility copies replace it with TestBeta, so the clone-back loops need these saved
        ' values.
        looks(0).TestAlphaHold = testAlpha
        ' TestBeta and TestBetaHold both start from slot 1675. Only the futility work copies later
        ' use TestBeta as their level.
        looks(0).TestBeta = testBeta
        looks(0).TestBetaHold = testBeta
        ' Every per-stage array spans 0 to stageCount. Index 0 holds the design-level value, such
        ' as the full sample size or sigma, and 1 to stageCount hold the looks.
        ReDim looks(0).Sig1K(stageCount)
        ' All eight sigma arrays get the same 0 to stageCount range. Only index 0 of Sig1K and
        ' Sig2K is written in this sub.
        ReDim looks(0).Sig2K(stageCount)
        ReDim looks(0).Sig1Stg(stageCount)
        ReDim looks(0).Sig2Stg(stageCount)
        ReDim looks(0).Sig1KIn(stageCount)
        ReDim looks(0).Sig2KIn(stageCount)
        ReDim looks(0).Sig1StgIn(stageCount)
        ReDim looks(0).Sig2StgIn(stageCount)
        ' Sample1Size and Sample2Size are the arrays ComputeInformation fills for stages 1 to
        ' NumStages. Their index 0 has to hold the full size before that call.
        ReDim looks(0).Sample1Size(stageCount)
        ReDim looks(0).Sample2Size(stageCount)
        ReDim looks(0).N1In(stageCount)
        ReDim looks(0).N2In(stageCount)
        ' Index 0 holds the full sizes that ComputeInformation projects each look from.
        ' ComputeInformation later overwrites stages 1 to NumStages, including the final stage set
        ' on the next lines.
        looks(0).Sample1Size(0) = n1
        looks(0).Sample2Size(0) = n2
        looks(0).Sample1Size(stageCount) = looks(0).Sample1Size(0)
        ' For example, with n2 of 120 and 4 stages, Sample2Size(4) also starts at 120 until
        ' ComputeInformation projects it again.
        looks(0).Sample2Size(stageCount) = looks(0).Sample2Size(0)
        ' gsMean arrays must exist before Sigma1(0) and Sigma2(0) are written.
        gsMean.AllocateArrays()
        ' Sigma is stored in two places: Sig1K(0) and Sig2K(0) on the template, and Sigma1(0) and
        ' Sigma2(0) on gsMean, which both hte passes receive.
        looks(0).Sig1K(0) = sigma1
        looks(0).Sig2K(0) = sigma2
        gsMean.Sigma1(0) = sigma1
        gsMean.Sigma2(0) = sigma2
        ' ComputeInformation ReDims InfoVal again. Of these four arrays, only TimeVal,
        ' InfoPropsAct and InfoPropsActTime keep the sizes set here, and the timing code below
        ' writes straight into InfoPropsActTime.
        ReDim looks(0).InfoVal(stageCount)
        ReDim looks(0).TimeVal(stageCount)
        ReDim looks(0).InfoPropsAct(stageCount)
        ReDim looks(0).InfoPropsActTime(stageCount)
        ' lookTimes is an output reallocated to 0 to stageCount. This clears any times from an
        ' earlier run before the fractions are scaled below.
        ReDim lookTimes(stageCount)
        ' timingMode is an Object, so this comparison is late-bound. Mode 0 spaces the looks
        ' evenly. For example, stageCount 4 gives fractions 0.25, 0.5 and 0.75, and the last stage
        ' gets ConstantKeyValue(0). Any mode other than 0 or 1 leaves every fraction at the zero
        ' left by ReDim, so every look time below is zero.
        timingMode = panelValues(ConstantTable2.ConstantHashValue(1639)).ValueArray(0)
        If timingMode = 0 Then
            ' With stageCount 1 this loop runs from 1 to 0 and does nothing, so the single look
            ' gets only the final fraction set on the next line.
            For stage = 1 To stageCount - 1
                looks(0).InfoPropsActTime(stage) = stage / stageCount
            Next
            looks(0).InfoPropsActTime(stageCount) = ConstantTable2.ConstantKeyValue(0)
        ElseIf timingMode = 1 Then
            ' The status is cleared before the call because NormalizeValues receives it by
            ' reference, and only the codes 1 to 3 stop the run.
            timingStatus = 0
            ' NormalizeValues fills InfoPropsActTime from the trimmed list text. Statuses 1, 2 and
            ' 3 each map to their own message and return before any look time is computed. Status
            ' 0 continues.
            BoundaryCalculator.NormalizeValues(stageCount, Trim(CStr(panelValues(ConstantTable2.ConstantHashValue(1641)).ValueArray(0))), looks(0).InfoPropsActTime, timingStatus)
            ' Each of these returns happens after the spending records are built and lookTimes is
            ' zeroed, but before any information, boundary or report is produced.
            If timingStatus = 1 Then
                errorMessage = StringTable.GetString(1072016)
                Return
            End If
            If timingStatus = 2 Then
                errorMessage = StringTable.GetString(1072087)
                Return
            End If
            If timingStatus = 3 Then
                errorMessage = StringTable.GetString(1070111)
                Return
            End If
        End If
        ' Each look time is its fraction times totalTime. For example, 0.5 × 24 gives 12.
        ' lookTimes(0) stays zero.
        For stage = 1 To stageCount
            ' lookTimes is passed to hte and to several report writers, so every stage entry is
            ' set here before those calls.
            lookTimes(stage) = looks(0).InfoPropsActTime(stage) * totalTime
        Next
        ' scheduleCount equals scheduleStart, which is 0, so every lookIndex loop below handles
        ' look 0 only. The clone loops still cover 0 to stageTotal + 1.
        stageTotal = looks(0).NumStages
        ' With scheduleStart 0, every lookIndex loop below covers look 0 only.
        scheduleStart = 0
        scheduleCount = scheduleStart
        ' ComputeInformation fills sizes, information and times on looks(0) only. CopyLookSettings
        ' then copies design, stage count, hypothesis, sides, alpha, beta and the four spending
        ' records to looks 1 to NumStages, but not those per-stage arrays.
        ComputeInformation(looks(0), timeOption, dropoutHazard1, dropoutHazard2, accrualTime, totalTime, hazardMode, medianTime, hazardRate)
        ' Each CopyLookSettings call also runs AllocateSpendingArrays on the four records of
        ' looks(0), so those records are allocated once per stage as the loop runs.
        For stage = 1 To looks(0).NumStages
            CopyLookSettings(looks(0), looks(stage))
        Next
        ' NominalLevel and LowBoundZ of all four spending records are resized to 0 to NumStages
        ' here, which clears them before the per-stage writes in the design branches.
        For lookIndex = 0 To scheduleCount
            ' HighBoundZ is not among the arrays resized here. It is written stage by stage in the
            ' design branches below.
            ReDim looks(lookIndex).BoundaryEfficacySpending.NominalLevel(looks(lookIndex).NumStages)
            ReDim looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(looks(lookIndex).NumStages)
            ReDim looks(lookIndex).BoundaryHarmSpending.NominalLevel(looks(lookIndex).NumStages)
            ReDim looks(lookIndex).BoundaryHarmSpending.LowBoundZ(looks(lookIndex).NumStages)
            ReDim looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel(looks(lookIndex).NumStages)
            ReDim looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ(looks(lookIndex).NumStages)
            ReDim looks(lookIndex).BoundaryFutilityHarmSpending.NominalLevel(looks(lookIndex).NumStages)
            ReDim looks(lookIndex).BoundaryFutilityHarmSpending.LowBoundZ(looks(lookIndex).NumStages)
        Next
        Select Case looks(0).GSDesign
            Case 1
                ' Design 1 solves on cloned copies and then clones the whole array back, so looks
                ' holds the solver's results from here on.
                ReDim workLooks(stageTotal + 1)
                ' CopyLooks clones the records without changing Sides, TestAlpha or
                ' AlternativeHypo. Designs 1 and 2 therefore solve with the template settings as
                ' entered and need no restore from the Hold fields afterwards.
                CopyLooks(stageTotal + 1, ConstantTable2.ConstantKeyValue(0), looks, workLooks)
                BoundaryCalculator.BuildStageBoundaries(workLooks, panel)
                CopyLooks(stageTotal + 1, ConstantTable2.ConstantKeyValue(0), workLooks, looks)
                ' The bounds used by the reports are taken from Del(1) after the clone back, stage
                ' by stage from stage 1.
                For lookIndex = 0 To scheduleCount
                    For stage = 1 To looks(lookIndex).NumStages
                        ' Design 1 fills only the efficacy record. Its low bound, high bound and
                        ' nominal level all come from Del(1).
                        looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage) = looks(lookIndex).Del(1).EffectiveBoundLow(stage)
                        looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage) = looks(lookIndex).Del(1).EffectiveBoundUp(stage)
                        looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = looks(lookIndex).Del(1).AlphaNom(stage)
                    Next
                Next
            Case 2
                ' Design 2 clones and solves exactly like design 1. Only the per-stage copy below
                ' differs.
                ReDim workLooks(stageTotal + 1)
                CopyLooks(stageTotal + 1, ConstantTable2.ConstantKeyValue(0), looks, workLooks)
                BoundaryCalculator.BuildStageBoundaries(workLooks, panel)
                CopyLooks(stageTotal + 1, ConstantTable2.ConstantKeyValue(0), workLooks, looks)
                For lookIndex = 0 To scheduleCount
                    ' Unlike the other designs, this loop starts at stage 0. Harm LowBoundZ takes
                    ' the same value as efficacy LowBoundZ, and AlphaNom is divided by
                    ' ConstantKeyValue(8).
                    For stage = 0 To looks(lookIndex).NumStages
                        ' Index 0 is included here, so Del(1).EffectiveBoundLow, EffectiveBoundUp
                        ' and AlphaNom must have an entry 0 for this loop to run.
                        looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage) = looks(lookIndex).Del(1).EffectiveBoundLow(stage)
                        looks(lookIndex).BoundaryHarmSpending.LowBoundZ(stage) = looks(lookIndex).Del(1).EffectiveBoundLow(stage)
                        looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage) = looks(lookIndex).Del(1).EffectiveBoundUp(stage)
                        ' Only the nominal level is divided. The two low bounds and the high bound
                        ' are stored as solved.
                        looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = looks(lookIndex).Del(1).AlphaNom(stage) / ConstantTable2.ConstantKeyValue(8)
                        ' The same record is passed as both source and target.
                        BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, looks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                    Next
                Next
            Case 3
                ' Design 3 solves two separate work copies, one for efficacy and one for harm,
                ' both built from the same looks array.
                ReDim efficacyLooks(stageTotal + 1)
                ReDim harmLooks(stageTotal + 1)
                ' Designs 3, 5, 6, 8 and 9 build their work copies with divisor
                ' ConstantKeyValue(8). Designs 4 and 7 use ConstantKeyValue(0).
                CopyLooksOneSided(stageTotal + 1, ConstantTable2.ConstantKeyValue(8), looks, efficacyLooks)
                CopyLooksHarm(stageTotal + 1, ConstantTable2.ConstantKeyValue(8), looks, harmLooks)
                ' Each copy is solved on its own. The harm copy carries the harm spending record
                ' in its efficacy slot, so BuildStageBoundaries handles both copies through the
                ' same slot.
                BoundaryCalculator.BuildStageBoundaries(efficacyLooks, panel)
                BoundaryCalculator.BuildStageBoundaries(harmLooks, panel)
                ' The clone back uses only the efficacy copy. Everything looks needs from the harm
                ' copy is copied stage by stage in the loop that follows.
                For copyIndex = 0 To stageTotal + 1
                    ' The work copies had Sides, TestAlpha and AlternativeHypo overwritten, and
                    ' the harm or futility copies also had their spending record swapped in. After
                    ' the efficacy copy is cloned back over looks, the hypothesis, alpha and beta
                    ' are restored from the Hold fields saved before any copy was made. Sides is
                    ' not restored. Each design branch sets it again with its own constant.
                    looks(copyIndex) = CType(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    looks(copyIndex).Sides = ConstantTable2.ConstantKeyValue(0)
                Next
                ' After the clone back, looks holds the efficacy copy. The harm bounds, harm
                ' spending and harm nominal levels therefore have to be read from harmLooks.
                For lookIndex = 0 To scheduleCount
                    For stage = 1 To looks(lookIndex).NumStages
                        ' TestDirection decides which side each solved bound lands on. With 1,
                        ' efficacy goes high and harm goes low. With 0 the sides swap. Any other
                        ' TestDirection leaves this stage's bounds, spending and nominal levels
                        ' untouched.
                        Select Case looks(lookIndex).BoundaryEfficacySpending.TestDirection
                            Case 1
                                looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                ' boundaryMode is only consulted here and at the matching
                                ' TestDirection 0 step. Designs 5, 6, 8 and 9 negate their
                                ' mirrored bounds whatever boundaryMode is.
                                If boundaryMode = 0 Then
                                    ' The harm copy is solved with AlternativeHypo 2, so its bound
                                    ' comes back in EffectiveBoundUp. With boundaryMode 0 it is
                                    ' mirrored onto the low side by negation. Any other
                                    ' boundaryMode stores it unchanged.
                                    looks(lookIndex).BoundaryHarmSpending.LowBoundZ(stage) = -harmLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                Else
                                    looks(lookIndex).BoundaryHarmSpending.LowBoundZ(stage) = harmLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                End If
                                ' Each Copy*SpentCumulativeAt call takes the stage, a source
                                ' record and a target record. The harm source is harmLooks'
                                ' BoundaryEfficacySpending because the harm copy had its harm
                                ' record placed there.
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, harmLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryHarmSpending)
                                ' The order of the first two records passed to SumSpending follows
                                ' TestDirection, and the combined result is always written into
                                ' BoundaryEfficacySpending. It therefore has to run after both
                                ' CopyLo/CopyHi calls for this stage.
                                BoundaryCalculator.SumSpending(stage, looks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryHarmSpending, looks(lookIndex).BoundaryEfficacySpending)
                            ' TestDirection 0 places efficacy on the low side and harm on the high
                            ' side, the reverse of TestDirection 1.
                            Case 0
                                If boundaryMode = 0 Then
                                    ' As in TestDirection 1, the negation applies only when
                                    ' boundaryMode is 0.
                                    looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                Else
                                    looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                End If
                                ' With TestDirection 0 the harm bound goes to the high side
                                ' unchanged, with no dependence on boundaryMode.
                                looks(lookIndex).BoundaryHarmSpending.HighBoundZ(stage) = harmLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                ' Efficacy spending is copied from the low side and harm spending
                                ' from the high side, matching where each bound was placed above.
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, harmLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryHarmSpending)
                                BoundaryCalculator.SumSpending(stage, looks(lookIndex).BoundaryHarmSpending, looks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                        End Select
                        ' Nominal levels come straight from each copy's AlphaNom, whatever
                        ' TestDirection is.
                        looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = efficacyLooks(lookIndex).Del(1).AlphaNom(stage)
                        ' The harm nominal level comes from harmLooks' Del(1), not from the record
                        ' cloned back into looks.
                        looks(lookIndex).BoundaryHarmSpending.NominalLevel(stage) = harmLooks(lookIndex).Del(1).AlphaNom(stage)
                    Next
                Next
            Case 4
                ' Design 4 builds one efficacy copy and one futility copy, both with divisor
                ' ConstantKeyValue(0), and has no overlap rescan.
                ReDim efficacyLooks(stageTotal + 1)
                ReDim futilityLooks(stageTotal + 1)
                CopyLooksOneSided(stageTotal + 1, ConstantTable2.ConstantKeyValue(0), looks, efficacyLooks)
                ' The futility copy takes TestBeta divided by the same divisor as its level, so
                ' the two copies carry different levels into the same solver call.
                CopyLooksFutility(stageTotal + 1, ConstantTable2.ConstantKeyValue(0), looks, futilityLooks)
                ' overlapCounts is recreated at NumStages + 1 entries for each run.
                ' ComputeSpendingTables and ComputeLookBoundaries receive it on every call.
                ReDim overlapCounts(looks(0).NumStages)
                ' ReDim already leaves every element at 0. The explicit loop keeps the same
                ' clearing pattern as the other designs.
                For stagePos = 0 To looks(0).NumStages
                    overlapCounts(stagePos) = 0
                Next
                ' A single ComputeSpendingTables call with kind 1 fills both copies. RunDesign
                ' never raises overlapCounts in design 4.
                BoundaryCalculator.ComputeSpendingTables(1, efficacyLooks, futilityLooks, overlapCounts, panel)
                For copyIndex = 0 To stageTotal + 1
                    ' Each clone is followed by the same four restores as in design 3, with Sides
                    ' set to ConstantKeyValue(0).
                    looks(copyIndex) = CType(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    looks(copyIndex).Sides = ConstantTable2.ConstantKeyValue(0)
                Next
                For lookIndex = 0 To scheduleCount
                    For stage = 1 To looks(lookIndex).NumStages
                        ' TestDirection is read from the cloned-back record. Any value other than
                        ' 0 or 1 leaves this stage's bounds and levels as cleared above.
                        Select Case looks(lookIndex).BoundaryEfficacySpending.TestDirection
                            Case 1
                                looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                ' Both bounds come from the efficacy copy's Del(1). The futility
                                ' copy supplies only its cumulative spending.
                                looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                                ' The futility spending is read from futilityLooks'
                                ' BoundaryEfficacySpending, because the futility copy had the
                                ' futility-efficacy record placed in that slot.
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                                ' Upper bounds store the complement of StandardNormalCdf, and lower
                                ' bounds store StandardNormalCdf directly. In the TestDirection 0
                                ' branch the solved bounds are negated first, so the tail is taken
                                ' on the mirrored value.
                                looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage))
                                looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ(stage))
                            ' For TestDirection 0 the efficacy bound moves to the low side and the
                            ' futility bound to the high side.
                            Case 0
                                ' The work copies were solved with AlternativeHypo 2. For
                                ' TestDirection 0 both bounds are negated so they sit on the
                                ' opposite side.
                                looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                ' Negating the solved lower bound places the futility bound on the
                                ' high side. For example, a solved -0.4 is stored as 0.4.
                                looks(lookIndex).BoundaryFutilityEfficacySpending.HighBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                                ' Here the nominal levels take StandardNormalCdf of the mirrored
                                ' bounds directly, with no complement.
                                looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage))
                                looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryFutilityEfficacySpending.HighBoundZ(stage))
                        End Select
                    Next
                Next
            Case 5
                ReDim efficacyLooks(stageTotal + 1)
                ReDim futilityLooks(stageTotal + 1)
                ' Design 5 uses the same two copies as design 4, but with divisor
                ' ConstantKeyValue(8) for both levels.
                CopyLooksOneSided(stageTotal + 1, ConstantTable2.ConstantKeyValue(8), looks, efficacyLooks)
                CopyLooksFutility(stageTotal + 1, ConstantTable2.ConstantKeyValue(8), looks, futilityLooks)
                ReDim overlapCounts(looks(0).NumStages)
                ' The clearing has to happen before the first ComputeSpendingTables call, because
                ' every call receives the array.
                For stagePos = 0 To looks(0).NumStages
                    overlapCounts(stagePos) = 0
                Next
                ' With KeepOverlapped 0, the tables are computed once and then recomputed after
                ' each interim stage whose futility bound is still below ConstantKeyValue(5). Each
                ' such stage adds one to overlapCounts(lookIndex). The scan stops at the first
                ' stage that fails the test and never reaches the final stage. Because lookIndex
                ' only runs to scheduleCount, which is 0, only element 0 is ever counted.
                If futilityLooks(0).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    ' This first call solves with all counts at zero. The rescan below then
                    ' decides whether more passes are needed.
                    BoundaryCalculator.ComputeSpendingTables(1, efficacyLooks, futilityLooks, overlapCounts, panel)
                    For lookIndex = 0 To scheduleCount
                        ' For example, with 4 stages the scan checks stages 1, 2 and 3. If stages
                        ' 1 and 2 pass and stage 3 fails, overlapCounts(0) ends at 2 and
                        ' ComputeSpendingTables has run three times.
                        For stagePos = 1 To looks(0).NumStages - 1
                            ' The test reads the efficacy copy again after each recompute, so a
                            ' stage is judged against the bounds from the most recent pass.
                            If Not (efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stagePos) < ConstantTable2.ConstantKeyValue(5)) Then
                                Exit For
                            End If
                            ' The count has to be raised before the recompute, because
                            ' ComputeSpendingTables receives the whole overlapCounts array on
                            ' every pass.
                            overlapCounts(lookIndex) += 1
                            BoundaryCalculator.ComputeSpendingTables(1, efficacyLooks, futilityLooks, overlapCounts, panel)
                        Next
                    Next
                Else
                    ' With KeepOverlapped nonzero, the tables are computed once and overlapCounts
                    ' stays all zero.
                    BoundaryCalculator.ComputeSpendingTables(1, efficacyLooks, futilityLooks, overlapCounts, panel)
                End If
                For copyIndex = 0 To stageTotal + 1
                    looks(copyIndex) = CType(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    ' Design 5 restores Sides to ConstantKeyValue(8). Designs 3, 4, 6, 7 and 9 use
                    ' ConstantKeyValue(0) at this step.
                    looks(copyIndex).Sides = ConstantTable2.ConstantKeyValue(8)
                Next
                For lookIndex = 0 To scheduleCount
                    For stage = 1 To looks(lookIndex).NumStages
                        ' Design 5 has no TestDirection switch. Efficacy always goes high and
                        ' futility always goes low.
                        looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                        looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                        ' Design 5 builds no separate harm boundary. The harm and harm-futility
                        ' bounds are the negated efficacy and futility bounds, so the plot is
                        ' symmetric.
                        looks(lookIndex).BoundaryHarmSpending.LowBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                        looks(lookIndex).BoundaryFutilityHarmSpending.HighBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                        ' Design 5 fills cumulative spending with ComputeTotalSpentCumulativeAt
                        ' from each copy, not with the Hi/Lo copy and SumSpending steps used by
                        ' designs 3 and 6.
                        BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                        BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                        ' The efficacy nominal level is the solver's AlphaNom, while the futility
                        ' level on the next line is computed from the bound.
                        looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = efficacyLooks(lookIndex).Del(1).AlphaNom(stage)
                        ' The futility level uses the complement of the tail at the unmirrored
                        ' futility bound.
                        looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage))
                    Next
                Next
            Case 6
                ' Design 6 solves four copies in two pairs: efficacy with futility (kind 1) and
                ' harm with harm-futility (kind 2).
                ReDim efficacyLooks(stageTotal + 1)
                ReDim futilityLooks(stageTotal + 1)
                ReDim harmLooks(stageTotal + 1)
                ReDim harmFutilityLooks(stageTotal + 1)
                CopyLooksOneSided(stageTotal + 1, ConstantTable2.ConstantKeyValue(8), looks, efficacyLooks)
                CopyLooksFutility(stageTotal + 1, ConstantTable2.ConstantKeyValue(8), looks, futilityLooks)
                CopyLooksHarm(stageTotal + 1, ConstantTable2.ConstantKeyValue(8), looks, harmLooks)
                ' The harm-futility copy takes TestBeta divided by divisor and has the
                ' futility-harm record placed in its efficacy slot.
                CopyLooksHarmFutility(stageTotal + 1, ConstantTable2.ConstantKeyValue(8), looks, harmFutilityLooks)
                ReDim overlapCounts(looks(0).NumStages)
                For stagePos = 0 To looks(0).NumStages
                    overlapCounts(stagePos) = 0
                Next
                ' KeepOverlapped is read from the efficacy pair's futility copy and governs the
                ' rescan for both pairs.
                If futilityLooks(0).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    BoundaryCalculator.ComputeSpendingTables(1, efficacyLooks, futilityLooks, overlapCounts, panel)
                    ' Kind 2 solves the harm pair. Both pairs share the one overlapCounts array,
                    ' so a count raised for one is also seen by the other.
                    BoundaryCalculator.ComputeSpendingTables(2, harmLooks, harmFutilityLooks, overlapCounts, panel)
                    For lookIndex = 0 To scheduleCount
                        For stagePos = 1 To looks(0).NumStages - 1
                            ' TestDirection is read from looks here, which still holds the
                            ' template records because the clone back for this design has not run
                            ' yet.
                            Select Case looks(lookIndex).BoundaryEfficacySpending.TestDirection
                                Case 1
                                    ' A stage counts as overlapping only when neither futility
                                    ' lower bound equals zeroBound in magnitude and the efficacy
                                    ' futility bound lies below the negated harm futility bound.
                                    ' Both tables are recomputed after each increment so that the
                                    ' efficacy and harm sides stay in step.
                                    If Math.Abs(efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stagePos)) <> zeroBound And
                                       Math.Abs(harmLooks(lookIndex).Del(1).EffectiveBoundLow(stagePos)) <> zeroBound And
                                       efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stagePos) < -harmLooks(lookIndex).Del(1).EffectiveBoundLow(stagePos) Then
                                        overlapCounts(lookIndex) += 1
                                        BoundaryCalculator.ComputeSpendingTables(1, efficacyLooks, futilityLooks, overlapCounts, panel)
                                        BoundaryCalculator.ComputeSpendingTables(2, harmLooks, harmFutilityLooks, overlapCounts, panel)
                                    Else
                                        ' Exit For ends the stage scan at the first stage that
                                        ' fails, so no later stage is counted, even one that would
                                        ' pass.
                                        Exit For
                                    End If
                                Case 0
                                    ' For TestDirection 0 the same crossing test is written with
                                    ' the efficacy bound negated instead of the harm bound.
                                    If Math.Abs(efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stagePos)) <> zeroBound And
                                       Math.Abs(harmLooks(lookIndex).Del(1).EffectiveBoundLow(stagePos)) <> zeroBound And
                                       -efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stagePos) > harmLooks(lookIndex).Del(1).EffectiveBoundLow(stagePos) Then
                                        ' Both pairs are recomputed together after each increment,
                                        ' as in the TestDirection 1 branch.
                                        overlapCounts(lookIndex) += 1
                                        BoundaryCalculator.ComputeSpendingTables(1, efficacyLooks, futilityLooks, overlapCounts, panel)
                                        BoundaryCalculator.ComputeSpendingTables(2, harmLooks, harmFutilityLooks, overlapCounts, panel)
                                    Else
                                        Exit For
                                    End If
                            End Select
                        Next
                    Next
                Else
                    ' With KeepOverlapped nonzero, each pair is solved once and no stage is
                    ' counted.
                    BoundaryCalculator.ComputeSpendingTables(1, efficacyLooks, futilityLooks, overlapCounts, panel)
                    BoundaryCalculator.ComputeSpendingTables(2, harmLooks, harmFutilityLooks, overlapCounts, panel)
                End If
                For copyIndex = 0 To stageTotal + 1
                    looks(copyIndex) = CType(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    ' Sides is restored to ConstantKeyValue(0) even though the work copies were
                    ' built with divisor ConstantKeyValue(8).
                    looks(copyIndex).Sides = ConstantTable2.ConstantKeyValue(0)
                Next
                For lookIndex = 0 To scheduleCount
                    For stage = 1 To looks(lookIndex).NumStages
                        Select Case looks(lookIndex).BoundaryEfficacySpending.TestDirection
                            Case 1
                                looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                                ' The harm bounds are mirrored. The harm copy's upper bound
                                ' becomes the low harm bound, and its lower bound becomes the high
                                ' futility-harm bound.
                                looks(lookIndex).BoundaryHarmSpending.LowBoundZ(stage) = -harmLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                looks(lookIndex).BoundaryFutilityHarmSpending.HighBoundZ(stage) = -harmLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, harmLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryHarmSpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, harmFutilityLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityHarmSpending)
                                ' Efficacy and harm spending are summed into
                                ' BoundaryEfficacySpending, and futility-harm and
                                ' futility-efficacy into BoundaryFutilityEfficacySpending. Both
                                ' sums need all four copy calls above to have run first.
                                BoundaryCalculator.SumSpending(stage, looks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryHarmSpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.SumSpending(stage, looks(lookIndex).BoundaryFutilityHarmSpending, looks(lookIndex).BoundaryFutilityEfficacySpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                                looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage))
                                looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ(stage))
                                ' The harm and futility-harm levels take StandardNormalCdf of
                                ' their mirrored bounds directly, while the efficacy and
                                ' futility-efficacy levels just above take the complement.
                                looks(lookIndex).BoundaryHarmSpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryHarmSpending.LowBoundZ(stage))
                                looks(lookIndex).BoundaryFutilityHarmSpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryFutilityHarmSpending.HighBoundZ(stage))
                            Case 0
                                ' With TestDirection 0 the efficacy pair is mirrored and the harm
                                ' pair is stored as solved, the opposite of TestDirection 1.
                                looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                looks(lookIndex).BoundaryFutilityEfficacySpending.HighBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                                ' The harm copy's bounds keep their sign here, with the upper
                                ' bound high and the lower bound low.
                                looks(lookIndex).BoundaryHarmSpending.HighBoundZ(stage) = harmLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                looks(lookIndex).BoundaryFutilityHarmSpending.LowBoundZ(stage) = harmLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, harmLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryHarmSpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, harmFutilityLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityHarmSpending)
                                ' The SumSpending argument order is swapped for both sums in this
                                ' branch, but the results still land in the efficacy and
                                ' futility-efficacy records.
                                BoundaryCalculator.SumSpending(stage, looks(lookIndex).BoundaryHarmSpending, looks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.SumSpending(stage, looks(lookIndex).BoundaryFutilityEfficacySpending, looks(lookIndex).BoundaryFutilityHarmSpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                                looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage))
                                looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryFutilityEfficacySpending.HighBoundZ(stage))
                                ' Here the harm levels take the complement and the efficacy levels
                                ' take StandardNormalCdf directly, the reverse of TestDirection 1.
                                looks(lookIndex).BoundaryHarmSpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryHarmSpending.HighBoundZ(stage))
                                looks(lookIndex).BoundaryFutilityHarmSpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryFutilityHarmSpending.LowBoundZ(stage))
                        End Select
                    Next
                Next
            Case 7
                ' Design 7 follows design 4 step for step, with ComputeLookBoundaries as the
                ' solver, and also has no overlap rescan.
                ReDim efficacyLooks(stageTotal + 1)
                ReDim futilityLooks(stageTotal + 1)
                CopyLooksOneSided(stageTotal + 1, ConstantTable2.ConstantKeyValue(0), looks, efficacyLooks)
                CopyLooksFutility(stageTotal + 1, ConstantTable2.ConstantKeyValue(0), looks, futilityLooks)
                ReDim overlapCounts(looks(0).NumStages)
                For stagePos = 0 To looks(0).NumStages
                    overlapCounts(stagePos) = 0
                Next
                ' Designs 7 to 9 call ComputeLookBoundaries where designs 4 to 6 call
                ' ComputeSpendingTables. The copy, overlap and clone-back steps are otherwise the
                ' same.
                BoundaryCalculator.ComputeLookBoundaries(1, efficacyLooks, futilityLooks, overlapCounts, panel)
                ' RunDesign never raises overlapCounts in design 7, so the clone back follows a
                ' single solve.
                For copyIndex = 0 To stageTotal + 1
                    looks(copyIndex) = CType(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    looks(copyIndex).Sides = ConstantTable2.ConstantKeyValue(0)
                Next
                For lookIndex = 0 To scheduleCount
                    For stage = 1 To looks(lookIndex).NumStages
                        Select Case looks(lookIndex).BoundaryEfficacySpending.TestDirection
                            Case 1
                                looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                                looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage))
                                looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ(stage))
                            Case 0
                                ' As in design 4, TestDirection 0 negates both solved bounds onto
                                ' the opposite side before the tails are taken.
                                looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                looks(lookIndex).BoundaryFutilityEfficacySpending.HighBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                                looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage))
                                looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryFutilityEfficacySpending.HighBoundZ(stage))
                        End Select
                    Next
                Next
            Case 8
                ' Design 8 follows design 5: the same divisor, the same KeepOverlapped scan and
                ' the same Sides restore, with ComputeLookBoundaries as the solver.
                ReDim efficacyLooks(stageTotal + 1)
                ReDim futilityLooks(stageTotal + 1)
                CopyLooksOneSided(stageTotal + 1, ConstantTable2.ConstantKeyValue(8), looks, efficacyLooks)
                CopyLooksFutility(stageTotal + 1, ConstantTable2.ConstantKeyValue(8), looks, futilityLooks)
                ReDim overlapCounts(looks(0).NumStages)
                For stagePos = 0 To looks(0).NumStages
                    overlapCounts(stagePos) = 0
                Next
                ' The stopping rule matches design 5: a stage whose efficacy-copy lower bound is
                ' not below ConstantKeyValue(5) ends the scan.
                If futilityLooks(0).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    BoundaryCalculator.ComputeLookBoundaries(1, efficacyLooks, futilityLooks, overlapCounts, panel)
                    For lookIndex = 0 To scheduleCount
                        ' The scan stops one stage short of NumStages, so the final stage is never
                        ' counted.
                        For stagePos = 1 To looks(0).NumStages - 1
                            If Not (efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stagePos) < ConstantTable2.ConstantKeyValue(5)) Then
                                Exit For
                            End If
                            overlapCounts(lookIndex) += 1
                            BoundaryCalculator.ComputeLookBoundaries(1, efficacyLooks, futilityLooks, overlapCounts, panel)
                        Next
                    Next
                Else
                    BoundaryCalculator.ComputeLookBoundaries(1, efficacyLooks, futilityLooks, overlapCounts, panel)
                End If
                For copyIndex = 0 To stageTotal + 1
                    looks(copyIndex) = CType(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    ' Sides is restored to ConstantKeyValue(8), as in design 5.
                    looks(copyIndex).Sides = ConstantTable2.ConstantKeyValue(8)
                Next
                For lookIndex = 0 To scheduleCount
                    For stage = 1 To looks(lookIndex).NumStages
                        looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                        looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                        ' As in design 5, the harm-side bounds are the negated efficacy-side
                        ' bounds, not results from a separate harm solve.
                        looks(lookIndex).BoundaryHarmSpending.LowBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                        looks(lookIndex).BoundaryFutilityHarmSpending.HighBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                        BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                        BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                        looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = efficacyLooks(lookIndex).Del(1).AlphaNom(stage)
                        looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage))
                    Next
                Next
            Case 9
                ' Design 9 follows design 6, using ComputeLookBoundaries for both the efficacy
                ' pair and the harm pair.
                ReDim efficacyLooks(stageTotal + 1)
                ReDim futilityLooks(stageTotal + 1)
                ReDim harmLooks(stageTotal + 1)
                ReDim harmFutilityLooks(stageTotal + 1)
                CopyLooksOneSided(stageTotal + 1, ConstantTable2.ConstantKeyValue(8), looks, efficacyLooks)
                CopyLooksFutility(stageTotal + 1, ConstantTable2.ConstantKeyValue(8), looks, futilityLooks)
                CopyLooksHarm(stageTotal + 1, ConstantTable2.ConstantKeyValue(8), looks, harmLooks)
                CopyLooksHarmFutility(stageTotal + 1, ConstantTable2.ConstantKeyValue(8), looks, harmFutilityLooks)
                ReDim overlapCounts(looks(0).NumStages)
                For stagePos = 0 To looks(0).NumStages
                    overlapCounts(stagePos) = 0
                Next
                ' When KeepOverlapped is 0, both pairs are solved first and the crossing test then
                ' decides whether they are solved again.
                If futilityLooks(0).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    BoundaryCalculator.ComputeLookBoundaries(1, efficacyLooks, futilityLooks, overlapCounts, panel)
                    BoundaryCalculator.ComputeLookBoundaries(2, harmLooks, harmFutilityLooks, overlapCounts, panel)
                    For lookIndex = 0 To scheduleCount
                        For stagePos = 1 To looks(0).NumStages - 1
                            ' TestDirection comes from the template record here, because the clone
                            ' back runs only after the scan.
                            Select Case looks(lookIndex).BoundaryEfficacySpending.TestDirection
                                Case 1
                                    If Math.Abs(efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stagePos)) <> zeroBound And
                                       Math.Abs(harmLooks(lookIndex).Del(1).EffectiveBoundLow(stagePos)) <> zeroBound And
                                       efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stagePos) < -harmLooks(lookIndex).Del(1).EffectiveBoundLow(stagePos) Then
                                        overlapCounts(lookIndex) += 1
                                        BoundaryCalculator.ComputeLookBoundaries(1, efficacyLooks, futilityLooks, overlapCounts, panel)
                                        BoundaryCalculator.ComputeLookBoundaries(2, harmLooks, harmFutilityLooks, overlapCounts, panel)
                                    Else
                                        Exit For
                                    End If
                                Case 0
                                    If Math.Abs(efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stagePos)) <> zeroBound And
                                       Math.Abs(harmLooks(lookIndex).Del(1).EffectiveBoundLow(stagePos)) <> zeroBound And
                                       -efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stagePos) > harmLooks(lookIndex).Del(1).EffectiveBoundLow(stagePos) Then
                                        overlapCounts(lookIndex) += 1
                                        BoundaryCalculator.ComputeLookBoundaries(1, efficacyLooks, futilityLooks, overlapCounts, panel)
                                        BoundaryCalculator.ComputeLookBoundaries(2, harmLooks, harmFutilityLooks, overlapCounts, panel)
                                    Else
                                        Exit For
                                    End If
                            End Select
                        Next
                    Next
                Else
                    BoundaryCalculator.ComputeLookBoundaries(1, efficacyLooks, futilityLooks, overlapCounts, panel)
                    BoundaryCalculator.ComputeLookBoundaries(2, harmLooks, harmFutilityLooks, overlapCounts, panel)
                End If
                For copyIndex = 0 To stageTotal + 1
                    looks(copyIndex) = CType(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    looks(copyIndex).Sides = ConstantTable2.ConstantKeyValue(0)
                Next
                For lookIndex = 0 To scheduleCount
                    For stage = 1 To looks(lookIndex).NumStages
                        Select Case looks(lookIndex).BoundaryEfficacySpending.TestDirection
                            Case 1
                                looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                                looks(lookIndex).BoundaryHarmSpending.LowBoundZ(stage) = -harmLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                looks(lookIndex).BoundaryFutilityHarmSpending.HighBoundZ(stage) = -harmLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, harmLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryHarmSpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, harmFutilityLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityHarmSpending)
                                BoundaryCalculator.SumSpending(stage, looks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryHarmSpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.SumSpending(stage, looks(lookIndex).BoundaryFutilityHarmSpending, looks(lookIndex).BoundaryFutilityEfficacySpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                                looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage))
                                looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ(stage))
                                looks(lookIndex).BoundaryHarmSpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryHarmSpending.LowBoundZ(stage))
                                looks(lookIndex).BoundaryFutilityHarmSpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryFutilityHarmSpending.HighBoundZ(stage))
                            Case 0
                                looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                looks(lookIndex).BoundaryFutilityEfficacySpending.HighBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                                looks(lookIndex).BoundaryHarmSpending.HighBoundZ(stage) = harmLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                looks(lookIndex).BoundaryFutilityHarmSpending.LowBoundZ(stage) = harmLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, harmLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryHarmSpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, harmFutilityLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityHarmSpending)
                                BoundaryCalculator.SumSpending(stage, looks(lookIndex).BoundaryHarmSpending, looks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.SumSpending(stage, looks(lookIndex).BoundaryFutilityEfficacySpending, looks(lookIndex).BoundaryFutilityHarmSpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                                looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage))
                                looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryFutilityEfficacySpending.HighBoundZ(stage))
                                looks(lookIndex).BoundaryHarmSpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryHarmSpending.HighBoundZ(stage))
                                looks(lookIndex).BoundaryFutilityHarmSpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryFutilityHarmSpending.LowBoundZ(stage))
                        End Select
                    Next
                Next
        End Select
        ' resultRow starts at 0 for the hte passes, which pass it on to hsw and the reports.
        resultRow = 0
        ' With hazardMode 0 the rate is solved from accrualTime and medianTime. Otherwise
        ' hazardRate is used as entered. ProjectSampleSize applies the same rule.
        If hazardMode = 0 Then
            ' SolveRootValue receives accrualTime and medianTime here. ComputeInformationValue
            ' calls it with the smaller of accrualTime and the elapsed time instead.
            hazard = SurvivalSolver.SolveRootValue(accrualTime, medianTime)
        Else
            hazard = hazardRate
        End If
        ' After the per-stage For loops, lookIndex is left at scheduleCount + 1, which is 1. It is
        ' set back to 0 here before the hte passes receive it.
        lookIndex = 0
        ' The H1 pass (first argument 1) runs first. It fills tableH1, countsH1 and the value
        ' arrays, and returns two results. sizeMode 0 picks resultA and any other value picks
        ' resultB.
        hte(1, lookIndex, stageTotal, looks, resultRow, resultA, resultB, statH1a, statH1b, simulationCount, panel, gsMean, accrualTime, hazard, dropoutHazard1, dropoutHazard2, lookTimes, sizeMode, zeroBound, iterationLimit, tolerance, precision, formatPower, formatProb, formatBound, formatDelta, tableH1, countsH1, valuesH1a, valuesH1b, rulers, header)
        firstResultA = resultA
        firstResultB = resultB
        ' firstResult is the one value the search check just below compares with targetPower.
        If sizeMode = 0 Then
            firstResult = firstResultA
        Else
            firstResult = firstResultB
        End If
        ' During a search (solveFor not 0) the sub returns here after the H1 pass unless
        ' searchMode is 1 and the H1 result already exceeds targetPower. In that case the H0 pass,
        ' hsw and every report below are skipped, and secondResult, secondResultA and
        ' secondResultB keep whatever the caller passed in.
        If solveFor <> 0 AndAlso (searchMode <> 1 OrElse Not (firstResult > targetPower)) Then
            ' For example, with solveFor 1, searchMode 1 and targetPower 0.8, a firstResult of
            ' 0.85 goes on to the H0 pass, while 0.75 returns here. With solveFor 0 the sub never
            ' returns at this point.
            Return
        End If
        ' The H0 pass writes into the same resultA and resultB variables as the H1 pass. The H1
        ' values therefore have to be copied into firstResultA and firstResultB first, which
        ' happens just above. The H0 pass also fills its own table, counts and value arrays.
        hte(0, lookIndex, stageTotal, looks, resultRow, resultA, resultB, statH0a, statH0b, simulationCount, panel, gsMean, accrualTime, hazard, dropoutHazard1, dropoutHazard2, lookTimes, sizeMode, zeroBound, iterationLimit, tolerance, precision, formatPower, formatProb, formatBound, formatDelta, tableH0, countsH0, valuesH0a, valuesH0b, rulers, header)
        ' After these copies, resultA and resultB still hold the H0 values, and those are what the
        ' summary calls at the end receive.
        secondResultA = resultA
        secondResultB = resultB
        If sizeMode = 0 Then
            secondResult = secondResultA
        Else
            secondResult = secondResultB
        End If
        ' hsw receives NumStagesFinal through lookIndex. lookIndex is reset to 0 before the
        ' reports, which index looks(lookIndex).
        lookIndex = looks(0).NumStagesFinal
        ' hsw receives both sample sizes, both results and the hazard used by the hte passes,
        ' together with the design settings.
        hsw(resultIndex, timeOption, solveFor, targetPower, n1, n2, firstResult, secondResult, lookIndex, resultRow, looks, testAlpha, boundaryMode, accrualTime, hazardMode, medianTime, hazard, totalTime, dropoutHazard1, dropoutHazard2, formatStage, formatInfo, rulers, panelValues, header)
        ' The page title is set after hsw and before the first report, so every report below runs
        ' with this title in the header.
        header.PageTitleSettings.Title = StringTable.GetString(1070370)
        lookIndex = 0
        ' reportSummary gates only hsx. The simulation summaries at the end of the sub run
        ' regardless of this flag.
        If reportSummary <> 0 Then
            hsx(lookIndex, resultRow, stageTotal, lookTimes, looks, rulers, zeroBound, formatInfo, formatBound, formatProb, formatPower, formatCount, reportCells, header)
        End If
        ' Subject counts are built only when at least one of the three panel flags is set.
        ' subjectCounts is resized to 0 to stageTotal each time.
        If panelValues(ConstantTable2.ConstantHashValue(1740)).ValueArray(0) <> 0 Or panelValues(ConstantTable2.ConstantHashValue(1760)).ValueArray(0) <> 0 Or panelValues(ConstantTable2.ConstantHashValue(1721)).ValueArray(0) <> 0 Then
            ' ReDim without Preserve clears subjectCounts before hti receives it.
            ReDim subjectCounts(stageTotal)
            ' hti receives lookIndex 0, the shared groupSeq and subjects records, zeroBound and
            ' the panel.
            hti(lookIndex, groupSeq, subjects, looks, zeroBound, panel, panelValues, subjectCounts)
        End If
        ' Plots are written only when groupSeq.NumPlots1 is positive. Only ruler entries 1 and 2
        ' are laid out.
        If groupSeq.NumPlots1 > 0 Then
            ' ReDim(2) gives entries 0 to 2. Entry 0 keeps its default layout.
            ReDim plotRulers(2)
            ' The first ruler gets 2 as its second argument and the second ruler gets 7, each with
            ' its own ConstantKeyValue layout numbers and zeros for the remaining positions.
            ArgumentPacker.SetRulerLayoutExtended(plotRulers(1), 2, ConstantTable2.ConstantKeyValue(11), ConstantTable2.ConstantKeyValue(50), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), 0, 0, 0, 0, 0, 0, 0)
            ArgumentPacker.SetRulerLayoutExtended(plotRulers(2), 7, ConstantTable2.ConstantKeyValue(142), ConstantTable2.ConstantKeyValue(68), ConstantTable2.ConstantKeyValue(143), ConstantTable2.ConstantKeyValue(144), ConstantTable2.ConstantKeyValue(132), ConstantTable2.ConstantKeyValue(145), ConstantTable2.ConstantKeyValue(146), 0, 0, 0, 0, 0, 0, 0)
            ' These two header flags are set only on the plot path, just before InsertSectionPlots
            ' receives the header.
            header.PictureSizeFlag = 9
            header.FirstSectionTitle = 1
            ' plotTitles gets an upper bound of ConstantHashValue(76) - 1.
            ReDim plotTitles(ConstantTable2.ConstantHashValue(76) - 1)
            ' InsertSectionPlots receives groupSeq's plot count and WmfName1 together with
            ' plotCount, plotTitles, plotRulers and sections, all passed from this sub.
            ArgumentPacker.InsertSectionPlots(groupSeq.NumPlots1, StringTable.GetString(1091791), 2, ConstantTable2.ConstantHashValue(1358), 1, groupSeq.WmfName1, plotCount, plotTitles, plotRulers, sections, header)
        End If
        ' The detail, boundary and spending reports each run only when their flag is nonzero, and
        ' always in this order, after the plots.
        If reportDetails <> 0 Then
            hsy(lookIndex, resultRow, stageTotal, lookTimes, looks, rulers, zeroBound, formatInfo, formatBound, formatProb, formatPower, formatCount, formatMean, formatAlpha, reportCells, header)
        End If
        If reportBoundaries <> 0 Then
            hsz(lookIndex, resultRow, stageTotal, looks, rulers, zeroBound, formatInfo, formatCount, formatBound, formatProb, formatPower, reportCells, testAlpha, formatStage, formatDelta, formatSigma, header)
        End If
        ' ReportAlphaSpending writes one or three tables depending on GSDesign and boundaryMode,
        ' and ReportBetaSpending writes one or two.
        If reportAlphaSpending <> 0 Then
            GroupSequentialDesigner.ReportAlphaSpending(lookIndex, stageTotal, looks, resultRow, boundaryMode, testAlpha, formatStage, formatInfo, formatPower, formatAlpha, formatBeta, reportCells, rulers, header)
        End If
        ' The beta report receives testBeta where the alpha report receives testAlpha, and all its
        ' other arguments are the same.
        If reportBetaSpending <> 0 Then
            GroupSequentialDesigner.ReportBetaSpending(lookIndex, stageTotal, looks, resultRow, boundaryMode, testBeta, formatStage, formatInfo, formatPower, formatAlpha, formatBeta, reportCells, rulers, header)
        End If
        ' Each summary receives the per-stage counts from its hte pass (countsH1 or countsH0) in
        ' its overlapCounts parameter. The H1 summary runs before the H0 summary. Since
        ' ReportSummary can change looks(0).AlternativeHypo, reordering these calls changes what
        ' the later ones see.
        GroupSequentialDesigner.ReportSummary(1, lookIndex, stageTotal, looks, resultRow, resultA, resultB, statH1a, statH1b, simulationCount, seedValue, useSeed, panel, gsMean, sizeMode, zeroBound, iterationLimit, tolerance, precision, formatPower, formatProb, formatBound, formatDelta, tableH1, countsH1, rulers, header)
        ' htg for H1 runs after ReportSummary for H1, so it sees AlternativeHypo as that summary
        ' left it.
        htg(1, lookIndex, stageTotal, looks, resultRow, resultA, resultB, statH1a, statH1b, simulationCount, seedValue, useSeed, panel, gsMean, sizeMode, zeroBound, iterationLimit, formatPower, formatProb, formatBound, formatDelta, tableH1, countsH1, valuesH1a, valuesH1b, rulers, header)
        ' This H0 summary also sees any AlternativeHypo change made by the H1 summary, since both
        ' work on the same looks(0).
        GroupSequentialDesigner.ReportSummary(0, lookIndex, stageTotal, looks, resultRow, resultA, resultB, statH0a, statH0b, simulationCount, seedValue, useSeed, panel, gsMean, sizeMode, zeroBound, iterationLimit, tolerance, precision, formatPower, formatProb, formatBound, formatDelta, tableH0, countsH0, rulers, header)
        ' The H0 htg call is the last step. Nothing after it resets looks or the shared result
        ' variables.
        htg(0, lookIndex, stageTotal, looks, resultRow, resultA, resultB, statH0a, statH0b, simulationCount, seedValue, useSeed, panel, gsMean, sizeMode, zeroBound, iterationLimit, formatPower, formatProb, formatBound, formatDelta, tableH0, countsH0, valuesH0a, valuesH0b, rulers, header)
    End Sub

    ''' <summary>
    ''' Reads one row of the input table by column. Column 1 is mean1, 2 is mean2, 3 is sigma, 4 is
    ''' the proportion, 5 is the sample size and 6 is the margin. status and errorFlag are always
    ''' returned as 0.
    ''' </summary>
    Private Sub ReadEquivalenceRow(ByRef status As Integer, ByRef errorFlag As Integer, ByRef row As Integer, ByRef lowerLimit As Double,
                                   ByRef upperLimit As Double, ByRef mean1 As Double, ByRef mean2 As Double, ByRef margin As Double,
                                   ByRef unusedValue1 As Double, ByRef unusedValue2 As Double, ByRef sigma As Double, ByRef proportion As Double,
                                   ByRef sampleSize As Double, ByRef sampleSizeCopy As Double, ByRef table(,) As Double, ByRef complement As Double,
                                   ByRef inputSet As PassStructures.EquivalenceInputSet)
        status = 0
        errorFlag = 0
        ' table is indexed column first and row second, so each field is read as table(column,
        ' row).
        mean1 = table(1, row)
        mean2 = table(2, row)
        sigma = table(3, row)
        proportion = table(4, row)
        ' The sample size is rounded half away from zero and then raised to at least
        ' ConstantKeyValue(0). The copy is taken after that floor.
        sampleSize = NumericHelpers.RoundHalfAway(table(5, row))
        ' For example, 2.5 rounds to 3 and stays. A value that rounds below ConstantKeyValue(0) is
        ' raised to it.
        If sampleSize < ConstantTable2.ConstantKeyValue(0) Then
            sampleSize = ConstantTable2.ConstantKeyValue(0)
        End If
        ' sampleSizeCopy is taken after rounding and the floor, so it always equals the final
        ' sampleSize.
        sampleSizeCopy = sampleSize
        ' The margin is stored as a magnitude, so a negative entry gives the same margin as a
        ' positive one.
        margin = Math.Abs(table(6, row))
        ' complement is ConstantKeyValue(0) minus the proportion just read from column 4.
        complement = ConstantTable2.ConstantKeyValue(0) - proportion
        ' Both limits always get ConstantKeyValue(9), whatever the row holds.
        upperLimit = ConstantTable2.ConstantKeyValue(9)
        lowerLimit = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Fills per-stage sample sizes, information, information fractions and look times on one look
    ''' record. Stage 0 of the sizes must already hold the full sizes, and InfoPropsActTime must
    ''' already hold the time fractions.
    ''' </summary>
    Private Sub ComputeInformation(ByRef look As BoundaryCalculator.LookType, ByRef timeOption As Integer, ByRef lossRate As Double,
                                   ByRef unusedRate As Double, ByRef accrualTime As Double, ByRef totalTime As Double,
                                   ByRef hazardMode As Integer, ByRef medianTime As Double, ByRef hazardRate As Double)
        ' lastStage is taken from NumStages before the loop, and every write in the loop stays
        ' within 1 to lastStage.
        Dim lastStage As Integer
        Dim stage As Integer
        ' ReDim without Preserve clears any information values set earlier.
        ReDim look.InfoVal(look.NumStages)
        ' InfoMaxVal is sized here too. Entry 0 is set only after the loop.
        ReDim look.InfoMaxVal(look.NumStages)
        lastStage = look.NumStages
        ' The loop writes stages 1 to NumStages of Sample1Size, Sample2Size, InfoPropsAct and
        ' TimeVal, so those arrays must already span at least NumStages. RunDesign sizes them to
        ' stageCount first.
        For stage = 1 To lastStage
            ' With hazardMode 0, each projection solves its own hazard, so one stage can solve it
            ' up to four times across the calls in this loop.
            look.Sample1Size(stage) = ProjectSampleSize(look.Sample1Size(0), look.InfoPropsActTime(stage), accrualTime, totalTime, hazardMode, medianTime, hazardRate)
            ' The InfoMaxVal and InfoVal calls below pass Mean2Design as the rate and the group-1
            ' size as the divisor. Group-2 sizes do not enter the information values.
            look.Sample2Size(stage) = ProjectSampleSize(look.Sample2Size(0), look.InfoPropsActTime(stage), accrualTime, totalTime, hazardMode, medianTime, hazardRate)
            ' The maximum uses the full group-1 size and totalTime, so it has the same value at
            ' every stage. The stage value uses that stage's projected size and its look time.
            look.InfoMaxVal(stage) = ComputeInformationValue(look.Mean2Design, look.Sample1Size(0), lossRate, accrualTime, totalTime, hazardMode, medianTime, hazardRate)
            ' The elapsed-time argument is an expression, so the ByRef parameter receives a
            ' temporary value, and ComputeInformationValue cannot change InfoPropsActTime or
            ' totalTime through it.
            look.InfoVal(stage) = ComputeInformationValue(look.Mean2Design, look.Sample1Size(stage), lossRate, accrualTime, look.InfoPropsActTime(stage) * totalTime, hazardMode, medianTime, hazardRate)
            ' The ratio is skipped when the maximum equals ConstantKeyValue(5). InfoPropsAct then
            ' keeps its earlier value for that stage.
            If look.InfoMaxVal(stage) <> ConstantTable2.ConstantKeyValue(5) Then
                ' For example, an InfoVal of 30 with an InfoMaxVal of 60 gives an InfoPropsAct of
                ' 0.5.
                look.InfoPropsAct(stage) = look.InfoVal(stage) / look.InfoMaxVal(stage)
            End If
            ' TimeVal uses the same fraction times totalTime as the look times RunDesign computes,
            ' so the two agree stage by stage.
            look.TimeVal(stage) = look.InfoPropsActTime(stage) * totalTime
        Next
        ' Slot 0 repeats the final stage's maximum.
        look.InfoMaxVal(0) = look.InfoMaxVal(look.NumStages)
    End Sub

    ''' <summary>
    ''' Replaces each target entry from 0 to lastIndex with a Clone of the source entry, so both
    ''' arrays need at least that upper bound.
    ''' </summary>
    Private Sub CopyLooks(ByVal lastIndex As Integer, ByVal divisor As Double, ByRef source() As BoundaryCalculator.LookType, ByRef target() As BoundaryCalculator.LookType)
        Dim index As Integer
        ' Existing target entries are replaced, not merged. Index 0 is the template and lastIndex
        ' is the extra slot RunDesign passes.
        For index = 0 To lastIndex
            target(index) = CType(source(index).Clone(), BoundaryCalculator.LookType)
        Next
    End Sub

    ''' <summary>
    ''' Prepares a one-sided work copy. Sides becomes ConstantKeyValue(0), TestAlpha is divided by
    ''' divisor and AlternativeHypo becomes 2. The caller must restore these fields from the Hold
    ''' fields after solving.
    ''' </summary>
    Private Sub CopyLooksOneSided(ByVal lastIndex As Integer, ByVal divisor As Double, ByRef source() As BoundaryCalculator.LookType, ByRef target() As BoundaryCalculator.LookType)
        Dim index As Integer
        For index = 0 To lastIndex
            target(index) = CType(source(index).Clone(), BoundaryCalculator.LookType)
            target(index).Sides = ConstantTable2.ConstantKeyValue(0)
            ' The division is applied to the value in the target entry only. The source array's
            ' TestAlpha is read, not written.
            target(index).TestAlpha = target(index).TestAlpha / divisor
            target(index).AlternativeHypo = 2
        Next
    End Sub

    ''' <summary>
    ''' Like the one-sided copy, but it also places a clone of the harm spending record in the
    ''' efficacy slot. The callers then read harm results from the copy's BoundaryEfficacySpending.
    ''' </summary>
    Private Sub CopyLooksHarm(ByVal lastIndex As Integer, ByVal divisor As Double, ByRef source() As BoundaryCalculator.LookType, ByRef target() As BoundaryCalculator.LookType)
        Dim index As Integer
        For index = 0 To lastIndex
            target(index) = CType(source(index).Clone(), BoundaryCalculator.LookType)
            target(index).Sides = ConstantTable2.ConstantKeyValue(0)
            target(index).TestAlpha = target(index).TestAlpha / divisor
            target(index).AlternativeHypo = 2
            ' After this assignment, the solver's writes to the copy's efficacy record are harm
            ' results. RunDesign relies on this when it reads
            ' harmLooks(...).BoundaryEfficacySpending.
            target(index).BoundaryEfficacySpending = CType(target(index).BoundaryHarmSpending.Clone(), BoundaryCalculator.SpendingFnType)
        Next
    End Sub

    ''' <summary>
    ''' The futility copy takes its level from TestBeta divided by divisor, and places the
    ''' futility-efficacy spending record in the efficacy slot.
    ''' </summary>
    Private Sub CopyLooksFutility(ByVal lastIndex As Integer, ByVal divisor As Double, ByRef source() As BoundaryCalculator.LookType, ByRef target() As BoundaryCalculator.LookType)
        Dim index As Integer
        For index = 0 To lastIndex
            target(index) = CType(source(index).Clone(), BoundaryCalculator.LookType)
            target(index).Sides = ConstantTable2.ConstantKeyValue(0)
            ' TestAlpha receives the beta level, so the solver treats TestBeta divided by divisor
            ' as the level of this copy.
            target(index).TestAlpha = target(index).TestBeta / divisor
            target(index).AlternativeHypo = 2
            target(index).BoundaryEfficacySpending = CType(target(index).BoundaryFutilityEfficacySpending.Clone(), BoundaryCalculator.SpendingFnType)
        Next
    End Sub

    ''' <summary>
    ''' Same as the futility copy, but it uses the futility-harm spending record.
    ''' </summary>
    Private Sub CopyLooksHarmFutility(ByVal lastIndex As Integer, ByVal divisor As Double, ByRef source() As BoundaryCalculator.LookType, ByRef target() As BoundaryCalculator.LookType)
        Dim index As Integer
        For index = 0 To lastIndex
            target(index) = CType(source(index).Clone(), BoundaryCalculator.LookType)
            ' The fields are set in a different order than in CopyLooksFutility, but the same four
            ' fields are changed in the same way apart from the spending record.
            target(index).TestAlpha = target(index).TestBeta / divisor
            target(index).AlternativeHypo = 2
            target(index).Sides = ConstantTable2.ConstantKeyValue(0)
            target(index).BoundaryEfficacySpending = CType(target(index).BoundaryFutilityHarmSpending.Clone(), BoundaryCalculator.SpendingFnType)
        Next
    End Sub

    ''' <summary>
    ''' Returns the size enrolled by elapsed time, which is fraction × totalTime. At or after
    ''' accrualTime the full baseSize is returned. For example, 0.5 × 24 = 12 reaches an accrualTime
    ''' of 12 exactly.
    ''' </summary>
    Private Function ProjectSampleSize(ByVal baseSize As Double, ByRef fraction As Double, ByRef accrualTime As Double, ByRef totalTime As Double,
                                       ByRef hazardMode As Integer, ByRef medianTime As Double, ByRef hazardRate As Double) As Double
        Dim denominator As Double
        Dim result, proportion, hazard As Double
        ' elapsed is fraction times totalTime. For example, a fraction of 0.25 with a totalTime of
        ' 24 gives 6.
        Dim elapsed As Double = fraction * totalTime
        ' The hazard is solved again on every call when hazardMode is 0, always from accrualTime
        ' and medianTime.
        If hazardMode = 0 Then
            hazard = SurvivalSolver.SolveRootValue(accrualTime, medianTime)
        Else
            hazard = hazardRate
        End If
        ' Once the look is at or past the end of accrual, no projection is done. For example, a
        ' fraction of 1 with totalTime 24 and accrualTime 12 gives elapsed 24 and returns
        ' baseSize.
        If elapsed >= accrualTime Then
            result = baseSize
        ElseIf hazard = ConstantTable2.ConstantKeyValue(5) Then
            ' This branch grows linearly with elapsed and with baseSize and shrinks as accrualTime
            ' grows, with no exponential term.
            result = ConstantTable2.ConstantKeyValue(0) / accrualTime * elapsed * baseSize
        Else
            ' proportion uses the exponential at elapsed, and denominator uses the same expression
            ' at accrualTime, so the result is baseSize scaled by their ratio.
            proportion = ConstantTable2.ConstantKeyValue(0) - Math.Exp(-hazard * elapsed)
            ' At elapsed equal to ConstantKeyValue(5), the denominator takes ConstantKeyValue(9),
            ' and the branch below then returns ConstantKeyValue(9) without dividing.
            If elapsed = ConstantTable2.ConstantKeyValue(5) Then
                denominator = ConstantTable2.ConstantKeyValue(9)
            Else
                ' Because elapsed is below accrualTime on this path, the denominator's exponential
                ' is taken at the later time.
                denominator = ConstantTable2.ConstantKeyValue(0) - Math.Exp(-hazard * accrualTime)
            End If
            If denominator <> ConstantTable2.ConstantKeyValue(9) Then
                ' For example, a proportion of 0.3 with a denominator of 0.6 gives half of
                ' baseSize.
                result = proportion / denominator * baseSize
            Else
                result = ConstantTable2.ConstantKeyValue(9)
            End If
        End If
        Return result
    End Function

    ''' <summary>
    ''' Returns information for one look, divided by divisor. limit is the smaller of accrualTime
    ''' and elapsedTime. For example, accrual 12 with elapsed 6 gives 6.
    ''' </summary>
    Private Function ComputeInformationValue(ByVal rate As Double, ByVal divisor As Double, ByRef lossRate As Double, ByRef accrualTime As Double,
                                             ByRef elapsedTime As Double, ByRef hazardMode As Integer, ByRef medianTime As Double,
                                             ByRef hazardRate As Double) As Double
        ' information starts at 0 and stays there when the factor check in either branch fails.
        Dim information As Double = 0
        Dim growth As Double = 0
        Dim accrued As Double = 0
        Dim rateSum As Double = 0
        Dim rateDiff As Double = 0
        Dim ratio, scale, correction, hazard As Double
        ' limit starts at accrualTime and is lowered to elapsedTime when the look comes before the
        ' end of accrual.
        Dim limit As Double = accrualTime
        ' For example, accrual 12 with elapsed 18 keeps limit at 12.
        If limit > elapsedTime Then
            limit = elapsedTime
        End If
        ' Because the hazard is solved from limit, two looks before the end of accrual can get
        ' different hazards from the same medianTime.
        If hazardMode = 0 Then
            ' Here the hazard is solved from limit, not from accrualTime.
            hazard = SurvivalSolver.SolveRootValue(limit, medianTime)
        Else
            hazard = hazardRate
        End If
        ' This test picks between the full formula and the reduced one in the Else branch, which
        ' leaves hazard out.
        If hazard <> ConstantTable2.ConstantKeyValue(5) Then
            ' scale uses the decay of rate plus lossRate over the full elapsedTime, while growth,
            ' accrued and rateDiff use limit.
            scale = rate * hazard * Math.Exp(-(rate + lossRate) * elapsedTime)
            growth = ConstantTable2.ConstantKeyValue(0) - Math.Exp((rate + lossRate - hazard) * limit)
            accrued = ConstantTable2.ConstantKeyValue(0) - Math.Exp(-hazard * limit)
            rateSum = rate + lossRate
            rateDiff = rate + lossRate - hazard
            ' If any of the three factors equals ConstantKeyValue(5), information stays 0 and the
            ' returned ratio is 0 / divisor.
            If accrued <> ConstantTable2.ConstantKeyValue(5) And rateSum <> ConstantTable2.ConstantKeyValue(5) And rateDiff <> ConstantTable2.ConstantKeyValue(5) Then
                ' correction and information are computed only inside this guard, because accrued,
                ' rateSum and rateDiff are the denominator factors the guard checks.
                correction = scale * growth / (accrued * rateSum * rateDiff)
                ' The information is rate squared over rate divided by rateSum plus the correction
                ' term.
                information = rate * rate / (rate / rateSum + correction)
            End If
        Else
            ' When the hazard equals ConstantKeyValue(5), the formula leaves hazard out. accrued
            ' becomes limit and rateDiff equals rateSum.
            scale = rate * Math.Exp(-(rate + lossRate) * elapsedTime)
            growth = ConstantTable2.ConstantKeyValue(0) - Math.Exp((rate + lossRate) * limit)
            accrued = limit
            rateSum = rate + lossRate
            rateDiff = rate + lossRate
            ' The same three-factor guard applies in this branch, with accrued now equal to limit
            ' itself.
            If accrued <> ConstantTable2.ConstantKeyValue(5) And rateSum <> ConstantTable2.ConstantKeyValue(5) And rateDiff <> ConstantTable2.ConstantKeyValue(5) Then
                correction = scale * growth / (accrued * rateSum * rateDiff)
                information = rate * rate / (rate / rateSum + correction)
            End If
        End If
        ' Double division does not throw. A zero divisor gives infinity or NaN, and NaN fails the
        ' comparison below and is returned unchanged.
        ratio = information / divisor
        ' Ratios above ConstantKeyValue(5) are replaced by ConstantKeyValue(0) divided by the
        ' ratio.
        If ratio > ConstantTable2.ConstantKeyValue(5) Then
            ratio = ConstantTable2.ConstantKeyValue(0) / ratio
        End If
        ' The ratio is returned as computed or as its replacement from the step above.
        Return ratio
    End Function

    ''' <summary>
    ''' Designs 3, 6 and 9 with boundaryMode 0 write three alpha-spending tables (types 1, 2 and 3).
    ''' With any other boundaryMode they write type 1 only. All other designs write type 0.
    ''' </summary>
    Private Sub ReportAlphaSpending(ByRef lookIndex As Integer, ByRef stageTotal As Integer, ByRef looks() As BoundaryCalculator.LookType,
                                    ByRef resultRow As Integer, ByRef boundaryMode As Integer, ByRef testAlpha As Double,
                                    ByRef formatStage As String, ByRef formatInfo As String, ByRef formatPower As String,
                                    ByRef formatAlpha As String, ByRef formatBeta As String, ByRef reportCells() As Object,
                                    ByRef rulers() As PassStructures.RulerType, ByRef header As PassStructures.HeType)
        ' boundType is set before each htb call, and it is the only argument that changes between
        ' calls.
        Dim boundType As Integer
        ' Designs 1, 2, 4, 5, 7 and 8 each make a single htb call with boundType 0. Their branches
        ' differ only in the case label.
        Select Case looks(0).GSDesign
            Case 1
                boundType = 0
                htb(boundType, lookIndex, stageTotal, looks, resultRow, boundaryMode, testAlpha, formatStage, formatInfo, formatPower, formatAlpha, formatBeta, reportCells, rulers, header)
            Case 2
                boundType = 0
                htb(boundType, lookIndex, stageTotal, looks, resultRow, boundaryMode, testAlpha, formatStage, formatInfo, formatPower, formatAlpha, formatBeta, reportCells, rulers, header)
            Case 3
                ' With boundaryMode 0 the three tables are written in order 1, 2 and 3. Any other
                ' boundaryMode writes only type 1.
                If boundaryMode = 0 Then
                    boundType = 1
                    htb(boundType, lookIndex, stageTotal, looks, resultRow, boundaryMode, testAlpha, formatStage, formatInfo, formatPower, formatAlpha, formatBeta, reportCells, rulers, header)
                    boundType = 2
                    htb(boundType, lookIndex, stageTotal, looks, resultRow, boundaryMode, testAlpha, formatStage, formatInfo, formatPower, formatAlpha, formatBeta, reportCells, rulers, header)
                    boundType = 3
                    htb(boundType, lookIndex, stageTotal, looks, resultRow, boundaryMode, testAlpha, formatStage, formatInfo, formatPower, formatAlpha, formatBeta, reportCells, rulers, header)
                Else
                    boundType = 1
                    htb(boundType, lookIndex, stageTotal, looks, resultRow, boundaryMode, testAlpha, formatStage, formatInfo, formatPower, formatAlpha, formatBeta, reportCells, rulers, header)
                End If
            Case 4
                boundType = 0
                htb(boundType, lookIndex, stageTotal, looks, resultRow, boundaryMode, testAlpha, formatStage, formatInfo, formatPower, formatAlpha, formatBeta, reportCells, rulers, header)
            Case 5
                boundType = 0
                htb(boundType, lookIndex, stageTotal, looks, resultRow, boundaryMode, testAlpha, formatStage, formatInfo, formatPower, formatAlpha, formatBeta, reportCells, rulers, header)
            Case 6
                If boundaryMode = 0 Then
                    boundType = 1
                    htb(boundType, lookIndex, stageTotal, looks, resultRow, boundaryMode, testAlpha, formatStage, formatInfo, formatPower, formatAlpha, formatBeta, reportCells, rulers, header)
                    boundType = 2
                    htb(boundType, lookIndex, stageTotal, looks, resultRow, boundaryMode, testAlpha, formatStage, formatInfo, formatPower, formatAlpha, formatBeta, reportCells, rulers, header)
                    boundType = 3
                    htb(boundType, lookIndex, stageTotal, looks, resultRow, boundaryMode, testAlpha, formatStage, formatInfo, formatPower, formatAlpha, formatBeta, reportCells, rulers, header)
                Else
                    boundType = 1
                    htb(boundType, lookIndex, stageTotal, looks, resultRow, boundaryMode, testAlpha, formatStage, formatInfo, formatPower, formatAlpha, formatBeta, reportCells, rulers, header)
                End If
            Case 7
                boundType = 0
                htb(boundType, lookIndex, stageTotal, looks, resultRow, boundaryMode, testAlpha, formatStage, formatInfo, formatPower, formatAlpha, formatBeta, reportCells, rulers, header)
            Case 8
                boundType = 0
                htb(boundType, lookIndex, stageTotal, looks, resultRow, boundaryMode, testAlpha, formatStage, formatInfo, formatPower, formatAlpha, formatBeta, reportCells, rulers, header)
            Case 9
                If boundaryMode = 0 Then
                    boundType = 1
                    htb(boundType, lookIndex, stageTotal, looks, resultRow, boundaryMode, testAlpha, formatStage, formatInfo, formatPower, formatAlpha, formatBeta, reportCells, rulers, header)
                    boundType = 2
                    htb(boundType, lookIndex, stageTotal, looks, resultRow, boundaryMode, testAlpha, formatStage, formatInfo, formatPower, formatAlpha, formatBeta, reportCells, rulers, header)
                    boundType = 3
                    htb(boundType, lookIndex, stageTotal, looks, resultRow, boundaryMode, testAlpha, formatStage, formatInfo, formatPower, formatAlpha, formatBeta, reportCells, rulers, header)
                Else
                    boundType = 1
                    htb(boundType, lookIndex, stageTotal, looks, resultRow, boundaryMode, testAlpha, formatStage, formatInfo, formatPower, formatAlpha, formatBeta, reportCells, rulers, header)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Designs 3, 6 and 9 with boundaryMode 0 write beta tables of type 1 and type 2. With any
    ''' other boundaryMode they write type 1 only. All other designs write type 0.
    ''' </summary>
    Private Sub ReportBetaSpending(ByRef lookIndex As Integer, ByRef stageTotal As Integer, ByRef looks() As BoundaryCalculator.LookType,
                                   ByRef resultRow As Integer, ByRef boundaryMode As Integer, ByRef testBeta As Double,
                                   ByRef formatStage As String, ByRef formatInfo As String, ByRef formatPower As String,
                                   ByRef formatAlpha As String, ByRef formatBeta As String, ByRef reportCells() As Object,
                                   ByRef rulers() As PassStructures.RulerType, ByRef header As PassStructures.HeType)
        Dim boundType As Integer
        ' As in ReportAlphaSpending, the choice depends only on GSDesign and boundaryMode, and
        ' looks is not changed here.
        Select Case looks(0).GSDesign
            Case 1
                boundType = 0
                htd(boundType, lookIndex, stageTotal, looks, resultRow, boundaryMode, testBeta, formatStage, formatInfo, formatPower, formatAlpha, formatBeta, reportCells, rulers, header)
            Case 2
                boundType = 0
                htd(boundType, lookIndex, stageTotal, looks, resultRow, boundaryMode, testBeta, formatStage, formatInfo, formatPower, formatAlpha, formatBeta, reportCells, rulers, header)
            Case 3
                ' With boundaryMode 0, type 1 is written before type 2.
                If boundaryMode = 0 Then
                    boundType = 1
                    htd(boundType, lookIndex, stageTotal, looks, resultRow, boundaryMode, testBeta, formatStage, formatInfo, formatPower, formatAlpha, formatBeta, reportCells, rulers, header)
                    boundType = 2
                    htd(boundType, lookIndex, stageTotal, looks, resultRow, boundaryMode, testBeta, formatStage, formatInfo, formatPower, formatAlpha, formatBeta, reportCells, rulers, header)
                Else
                    boundType = 1
                    htd(boundType, lookIndex, stageTotal, looks, resultRow, boundaryMode, testBeta, formatStage, formatInfo, formatPower, formatAlpha, formatBeta, reportCells, rulers, header)
                End If
            Case 4
                boundType = 0
                htd(boundType, lookIndex, stageTotal, looks, resultRow, boundaryMode, testBeta, formatStage, formatInfo, formatPower, formatAlpha, formatBeta, reportCells, rulers, header)
            Case 5
                boundType = 0
                htd(boundType, lookIndex, stageTotal, looks, resultRow, boundaryMode, testBeta, formatStage, formatInfo, formatPower, formatAlpha, formatBeta, reportCells, rulers, header)
            Case 6
                If boundaryMode = 0 Then
                    boundType = 1
                    htd(boundType, lookIndex, stageTotal, looks, resultRow, boundaryMode, testBeta, formatStage, formatInfo, formatPower, formatAlpha, formatBeta, reportCells, rulers, header)
                    boundType = 2
                    htd(boundType, lookIndex, stageTotal, looks, resultRow, boundaryMode, testBeta, formatStage, formatInfo, formatPower, formatAlpha, formatBeta, reportCells, rulers, header)
                Else
                    boundType = 1
                    htd(boundType, lookIndex, stageTotal, looks, resultRow, boundaryMode, testBeta, formatStage, formatInfo, formatPower, formatAlpha, formatBeta, reportCells, rulers, header)
                End If
            Case 7
                boundType = 0
                htd(boundType, lookIndex, stageTotal, looks, resultRow, boundaryMode, testBeta, formatStage, formatInfo, formatPower, formatAlpha, formatBeta, reportCells, rulers, header)
            Case 8
                boundType = 0
                htd(boundType, lookIndex, stageTotal, looks, resultRow, boundaryMode, testBeta, formatStage, formatInfo, formatPower, formatAlpha, formatBeta, reportCells, rulers, header)
            Case 9
                If boundaryMode = 0 Then
                    boundType = 1
                    htd(boundType, lookIndex, stageTotal, looks, resultRow, boundaryMode, testBeta, formatStage, formatInfo, formatPower, formatAlpha, formatBeta, reportCells, rulers, header)
                    boundType = 2
                    htd(boundType, lookIndex, stageTotal, looks, resultRow, boundaryMode, testBeta, formatStage, formatInfo, formatPower, formatAlpha, formatBeta, reportCells, rulers, header)
                Else
                    boundType = 1
                    htd(boundType, lookIndex, stageTotal, looks, resultRow, boundaryMode, testBeta, formatStage, formatInfo, formatPower, formatAlpha, formatBeta, reportCells, rulers, header)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Writes one simulation summary report. hypothesisMode 0 selects the H0 title and bound lines,
    ''' and any other value selects the H1 ones. rowCount is reset here and returned as the number
    ''' of rows written.
    ''' </summary>
    Private Sub ReportSummary(ByRef hypothesisMode As Integer, ByRef lookIndex As Integer, ByRef stageCount As Integer,
                              ByRef looks() As BoundaryCalculator.LookType, ByRef rowCount As Integer, ByRef resultA As Double,
                              ByRef resultB As Double, ByRef statA As Double, ByRef statB As Double, ByRef simulationCount As Integer,
                              ByRef seedValue As Double, ByRef useSeed As Boolean, ByRef panel As PASS_2025.PanelFrm,
                              ByRef gsMean As BoundaryCalculator.GSMeanType, ByRef designMode As Integer, ByRef zeroBound As Double,
                              ByRef iterationLimit As Integer, ByRef tolerance As Double, ByRef precision As Double,
                              ByRef formatPower As String, ByRef formatProb As String, ByRef formatBound As String,
                              ByRef formatDelta As String, ByRef table(,) As Object, ByRef overlapCounts() As Integer,
                              ByRef rulers() As PassStructures.RulerType, ByRef header As PassStructures.HeType)
        ' total is accumulated only inside the heading block, which runs once for the first row.
        Dim total As Integer
        ' stageList starts as Nothing and is built only when at least one stage has a nonzero
        ' count.
        Dim stageList As String = Nothing
        Dim futilityText As String = Nothing
        Dim countIndex As Integer
        ' deltaIndex is fixed at 1, matching the single Del entry RunDesign fills.
        Dim deltaIndex As Integer = 1
        Dim headerShown As Integer = 0
        Dim row, stage As Integer
        ' rowCount is both the row counter and the value returned to the caller. Each call starts
        ' it again from 0.
        rowCount = 0
        ' Rows 1 to stageCount of table are printed. Row 0 is never read here.
        For row = 1 To stageCount
            ' The heading block runs only for the first row. headerShown prevents it from running
            ' again, even though rowCount is raised after it.
            If rowCount = 0 Or headerShown = 0 Then
                headerShown = 1
                ' The title depends on hypothesisMode and, under H0, on looks(0).AlternativeHypo
                ' as it stands when this summary runs.
                If hypothesisMode = 0 Then
                    If looks(0).AlternativeHypo = 1 Then
                        ArgumentPacker.SetReportTitle(StringTable.GetString(1235735), 0, header)
                    Else
                        ArgumentPacker.SetReportTitle(StringTable.GetString(1235800), 0, header)
                    End If
                Else
                    ' CStr formats Delta with the current culture. For example, a Delta of 2 adds
                    ' the text 2 to the title.
                    ArgumentPacker.SetReportTitle(StringTable.GetString(1235965) & CStr(looks(lookIndex).Del(deltaIndex).Delta), 0, header)
                End If
                ' The simulation count is formatted with zero decimals.
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1235934), 0, TextFormatter.FormatValue(simulationCount, 0), 0, header, 3)
                ArgumentPacker.AddSubheading1Indexed(PseudoRandom.FormatValueLine(seedValue, useSeed, StringTable.GetString(1259348)), 2, header, 3)
                ' Counts are summed from 1 to stageCount, so element 0 is left out. total starts
                ' at the Integer default of 0, and this block runs once per call.
                For countIndex = 1 To stageCount
                    total += overlapCounts(countIndex)
                Next
                ' The overlap lines are added only when at least one stage from 1 to stageCount
                ' has a nonzero count.
                If total > 0 Then
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1259332), 0, StringTable.GetString(1259443), 0, header, 3)
                    ' For example, with 3 stages and counts 0, 2 and 1, the list has three stage
                    ' entries, with the separator string after the first two.
                    For stage = 1 To stageCount
                        ' Appending with & to a string that is still Nothing treats it as empty.
                        stageList = stageList & StringTable.GetString(1259485) & stage.ToString() & StringTable.GetString(1259465) & CStr(overlapCounts(stage))
                        ' The separator is skipped after the last stage, so the list does not end
                        ' with it.
                        If stage < stageCount Then
                            stageList &= StringTable.GetString(1248359)
                        End If
                    Next
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1248346), 0, stageList, 0, header, 3)
                End If
                ' Both calls receive looks(0) and the header, and run once per summary, before the
                ' hypothesis and margin lines.
                BoundaryCalculator.ValidateLookupBindings(looks(0), header)
                BoundaryCalculator.ValidateLookupDesign(designMode, looks(0), header)
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1248615), 0, looks(0).AltHypoStr, 0, header, 3)
                ' The margin is passed as a Double here, while the bound lines below convert their
                ' numbers to text with CStr.
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1248483), 0, looks(0).NoninferiorityMargin, 0, header, 3)
                ' The futility line's text is fixed and does not depend on the design.
                futilityText = StringTable.GetString(1248322)
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1248502), 0, futilityText, 0, header, 3)
                If hypothesisMode = 0 Then
                    If looks(0).AlternativeHypo = 1 Then
                        ' The bound line shows SecondMoment plus the margin for AlternativeHypo 1,
                        ' and SecondMoment minus the margin otherwise. For example, 8 and 1.5 give
                        ' 9.5 or 6.5.
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1248591), 0,
                            CStr(looks(0).Del(deltaIndex).SecondMoment) & StringTable.GetString(1248697) & CStr(looks(0).Del(deltaIndex).SecondMoment) &
                            StringTable.GetString(1252610) & CStr(looks(0).NoninferiorityMargin) & StringTable.GetString(1252703) &
                            CStr(looks(0).Del(deltaIndex).SecondMoment + looks(0).NoninferiorityMargin), 0, header, 3)
                    Else
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1248591), 0,
                            CStr(looks(0).Del(deltaIndex).SecondMoment) & StringTable.GetString(1252687) & CStr(looks(0).Del(deltaIndex).SecondMoment) &
                            StringTable.GetString(1252795) & CStr(looks(0).NoninferiorityMargin) & StringTable.GetString(1252703) &
                            CStr(looks(0).Del(deltaIndex).SecondMoment - looks(0).NoninferiorityMargin), 0, header, 3)
                    End If
                    ' Under H0 the group-2 mean is printed on its own line right after the bound
                    ' line.
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1252776), 0, looks(0).Del(deltaIndex).SecondMoment, 0, header, 3)
                    If looks(0).AlternativeHypo = 1 Then
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1249969), 0, StringTable.GetString(1250233) & CStr(looks(0).NoninferiorityMargin), 0, header, 3)
                    Else
                        ' The margin is negated in the text, so a margin of 1.5 shows as -1.5.
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1249969), 0, StringTable.GetString(1273832) & CStr(-looks(0).NoninferiorityMargin), 0, header, 3)
                    End If
                Else
                    ' Under H1 the lines show FirstMoment, SecondMoment and Delta directly, with
                    ' no margin arithmetic.
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1248591), 0, looks(0).Del(deltaIndex).FirstMoment, 0, header, 3)
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1252776), 0, looks(0).Del(deltaIndex).SecondMoment, 0, header, 3)
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1249969), 0, looks(0).Del(deltaIndex).Delta, 0, header, 3)
                End If
                ' The column titles depend on GSDesign, and for designs 6 and 9 also on
                ' AlternativeHypo.
                Select Case looks(0).GSDesign
                    Case 1
                        ArgumentPacker.AddColumnTitlesFour("", 0, "", 0, StringTable.GetString(1273826), 0, StringTable.GetString(1273808), 0, header)
                        ArgumentPacker.AddColumnTitlesFour(StringTable.GetString(1271953), 0, StringTable.GetString(1271949), 0, StringTable.GetString(1273808), 0, StringTable.GetString(1271951), 0, header)
                    ' For designs 2, 5 and 8 this sets AlternativeHypo on looks(0) to 2 and leaves
                    ' it there. Because looks is passed by reference, the htg call and the H0
                    ' summary that follow in RunDesign see the changed value.
                    Case 2, 3
                        If looks(0).GSDesign = 2 Then
                            looks(0).AlternativeHypo = 2
                        End If
                        ArgumentPacker.AddColumnTitlesFour("", 0, "", 0, StringTable.GetString(1272059), 0, StringTable.GetString(1272032), 0, header)
                        ArgumentPacker.AddColumnTitlesSix(StringTable.GetString(1271953), 0, StringTable.GetString(1271949), 0, StringTable.GetString(1273808), 0, StringTable.GetString(1271951), 0, StringTable.GetString(1273808), 0, StringTable.GetString(1271951), 0, header)
                    ' Designs 4 and 7 use the same title rows. Only design 1 prints four columns.
                    Case 4
                        ArgumentPacker.AddColumnTitlesFour("", 0, "", 0, StringTable.GetString(1272011), 0, StringTable.GetString(1272097), 0, header)
                        ArgumentPacker.AddColumnTitlesSix(StringTable.GetString(1271953), 0, StringTable.GetString(1271949), 0, StringTable.GetString(1273808), 0, StringTable.GetString(1271951), 0, StringTable.GetString(1273808), 0, StringTable.GetString(1271951), 0, header)
                    Case 5, 6
                        If looks(0).GSDesign = 5 Then
                            looks(0).AlternativeHypo = 2
                        End If
                        ' For design 6 the title pair follows the entered hypothesis. Design 5
                        ' always takes the AlternativeHypo 2 titles after the assignment above.
                        If looks(0).AlternativeHypo = 2 Then
                            ArgumentPacker.AddColumnTitlesSeven("", 0, "", 0, StringTable.GetString(1272156), 0, "", 0, "", 0, "", 0, StringTable.GetString(1272208), 0, header)
                        Else
                            ArgumentPacker.AddColumnTitlesSeven("", 0, "", 0, StringTable.GetString(1272294), 0, "", 0, "", 0, "", 0, StringTable.GetString(1272267), 0, header)
                        End If
                        ArgumentPacker.AddColumnTitlesNine("", 0, "", 0, StringTable.GetString(1272059), 0, "", 0, StringTable.GetString(1272359), 0, "", 0, StringTable.GetString(1272404), 0, "", 0, StringTable.GetString(1272488), 0, header)
                        ArgumentPacker.AddColumnTitlesTen(StringTable.GetString(1271953), 0, StringTable.GetString(1271949), 0, StringTable.GetString(1276349), 0, StringTable.GetString(1269490), 0, StringTable.GetString(1276349), 0, StringTable.GetString(1269490), 0, StringTable.GetString(1276349), 0, StringTable.GetString(1269490), 0, StringTable.GetString(1276349), 0, StringTable.GetString(1269490), 0, header)
                    ' Design 7's heading matches design 4's exactly.
                    Case 7
                        ArgumentPacker.AddColumnTitlesFour("", 0, "", 0, StringTable.GetString(1272011), 0, StringTable.GetString(1272097), 0, header)
                        ArgumentPacker.AddColumnTitlesSix(StringTable.GetString(1271953), 0, StringTable.GetString(1271949), 0, StringTable.GetString(1273808), 0, StringTable.GetString(1271951), 0, StringTable.GetString(1273808), 0, StringTable.GetString(1271951), 0, header)
                    Case 8, 9
                        If looks(0).GSDesign = 8 Then
                            looks(0).AlternativeHypo = 2
                        End If
                        If looks(0).AlternativeHypo = 2 Then
                            ArgumentPacker.AddColumnTitlesSeven("", 0, "", 0, StringTable.GetString(1272156), 0, "", 0, "", 0, "", 0, StringTable.GetString(1272208), 0, header)
                        Else
                            ArgumentPacker.AddColumnTitlesSeven("", 0, "", 0, StringTable.GetString(1272294), 0, "", 0, "", 0, "", 0, StringTable.GetString(1272267), 0, header)
                        End If
                        ArgumentPacker.AddColumnTitlesNine("", 0, "", 0, StringTable.GetString(1272059), 0, "", 0, StringTable.GetString(1272359), 0, "", 0, StringTable.GetString(1272404), 0, "", 0, StringTable.GetString(1272488), 0, header)
                        ArgumentPacker.AddColumnTitlesTen(StringTable.GetString(1271953), 0, StringTable.GetString(1271949), 0, StringTable.GetString(1276349), 0, StringTable.GetString(1269490), 0, StringTable.GetString(1276349), 0, StringTable.GetString(1269490), 0, StringTable.GetString(1276349), 0, StringTable.GetString(1269490), 0, StringTable.GetString(1276349), 0, StringTable.GetString(1269490), 0, header)
                End Select
            End If
            ' rowCount is raised after the heading block, so it equals the number of rows printed
            ' once the loop ends.
            rowCount += 1
            ' Table columns 2 and 3 are never printed. Design 1 prints four columns, designs 2 to
            ' 4 and 7 print six, and designs 5, 6, 8 and 9 print ten.
            Select Case looks(0).GSDesign
                Case 1
                    ' Each value is passed with a 0 alongside it, followed by the header, an empty
                    ' string and 0, the same trailing pattern for every design.
                    ArgumentPacker.PackConvertedFour(table(row, 0), 0, table(row, 1), 0, table(row, 4), 0, table(row, 5), 0, header, "", 0)
                Case 2, 3
                    ArgumentPacker.PackConvertedSix(table(row, 0), 0, table(row, 1), 0, table(row, 4), 0, table(row, 5), 0, table(row, 6), 0, table(row, 7), 0, header, "", 0)
                Case 4
                    ArgumentPacker.PackConvertedSix(table(row, 0), 0, table(row, 1), 0, table(row, 4), 0, table(row, 5), 0, table(row, 6), 0, table(row, 7), 0, header, "", 0)
                Case 5, 6
                    ArgumentPacker.PackConvertedTen(table(row, 0), 0, table(row, 1), 0, table(row, 4), 0, table(row, 5), 0, table(row, 6), 0, table(row, 7), 0, table(row, 8), 0, table(row, 9), 0, table(row, 10), 0, table(row, 11), 0, header, "", 0)
                Case 7
                    ArgumentPacker.PackConvertedSix(table(row, 0), 0, table(row, 1), 0, table(row, 4), 0, table(row, 5), 0, table(row, 6), 0, table(row, 7), 0, header, "", 0)
                Case 8, 9
                    ArgumentPacker.PackConvertedTen(table(row, 0), 0, table(row, 1), 0, table(row, 4), 0, table(row, 5), 0, table(row, 6), 0, table(row, 7), 0, table(row, 8), 0, table(row, 9), 0, table(row, 10), 0, table(row, 11), 0, header, "", 0)
            End Select
        Next
        ' The footer and FinishReportTable run once after all rows, even when stageCount is 0 and
        ' no heading was written.
        ArgumentPacker.AddFooter1Indexed(StringTable.GetString(1269647), 0, header, 0)
        ' Every layout value comes from ConstantSingleValue entries 0 to 2, the same for every
        ' design and hypothesis.
        ArgumentPacker.FinishReportTable(header, 1, -1, "", "", 0, PASS_2025.Enums._Precision.Zero, ConstantTable2.ConstantSingleValue(0), ConstantTable2.ConstantSingleValue(1), ConstantTable2.ConstantSingleValue(2), 1, ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(1), ConstantTable2.ConstantSingleValue(1), ConstantTable2.ConstantSingleValue(1), ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(2))
    End Sub

    ''' <summary>
    ''' Returns an empty string up to lastStage. Beyond it, the function returns the formatted
    ''' value, or Nothing when the value equals ConstantKeyValue(9). Callers must accept Nothing.
    ''' </summary>
    Private Function FormatIfBeyond(ByRef stage As Integer, ByRef lastStage As Integer, ByRef value As Double, ByRef formatText As String) As String
        ' text starts as Nothing, which is what is returned when neither branch below assigns it.
        Dim text As String = Nothing
        ' For example, with lastStage 3, stage 2 gives an empty string and stage 4 gives the
        ' formatted value.
        If stage <= lastStage Then
            text = ""
        ElseIf value <> ConstantTable2.ConstantKeyValue(9) Then
            text = TextFormatter.FormatWithPattern(value, formatText)
        End If
        Return text
    End Function

    ''' <summary>
    ''' Sets the LineUpDown entries 2 to 5 for each design. Designs 2, 5 and 8 set them the same way
    ''' whatever the hypothesis. For the other designs, a hypothesis other than 1 or 2 leaves the
    ''' entries as they were.
    ''' </summary>
    Private Sub SetLineDirections(ByRef parms As ChartModel.SpInParmsType, ByRef looks() As BoundaryCalculator.LookType)
        ' The hypothesis is read once from looks(0). ReportSummary may have set it to 2 for
        ' designs 2, 5 and 8, but those designs do not consult it here.
        Dim hypothesis As Integer = looks(0).AlternativeHypo
        With parms.GSParms
            Select Case looks(0).GSDesign
                Case 1
                    ' Design 1 sets only entry 2: 0 for hypothesis 1 and 1 for hypothesis 2.
                    If hypothesis = 1 Then
                        .LineUpDown(2) = 0
                    ElseIf hypothesis = 2 Then
                        .LineUpDown(2) = 1
                    End If
                ' Design 2 always uses the pattern design 3 takes for hypothesis 2.
                Case 2
                    .LineUpDown(2) = 1
                    .LineUpDown(3) = 0
                ' Design 3 sets entries 2 and 3 to opposite values, swapped between the two
                ' hypotheses.
                Case 3
                    If hypothesis = 1 Then
                        .LineUpDown(2) = 0
                        .LineUpDown(3) = 1
                    ElseIf hypothesis = 2 Then
                        .LineUpDown(2) = 1
                        .LineUpDown(3) = 0
                    End If
                ' Design 4 pairs entry 2 with entry 4 in the same way design 3 pairs entries 2 and
                ' 3.
                Case 4
                    If hypothesis = 1 Then
                        .LineUpDown(2) = 0
                        .LineUpDown(4) = 1
                    ElseIf hypothesis = 2 Then
                        .LineUpDown(2) = 1
                        .LineUpDown(4) = 0
                    End If
                ' Design 5 always uses the pattern design 6 takes for hypothesis 2.
                Case 5
                    .LineUpDown(2) = 1
                    .LineUpDown(4) = 0
                    .LineUpDown(3) = 0
                    .LineUpDown(5) = 1
                ' Design 6 sets all four entries. Entries 2 and 3 are always opposite, and so are
                ' entries 4 and 5.
                Case 6
                    If hypothesis = 1 Then
                        .LineUpDown(2) = 0
                        .LineUpDown(4) = 1
                        .LineUpDown(3) = 1
                        .LineUpDown(5) = 0
                    ElseIf hypothesis = 2 Then
                        .LineUpDown(2) = 1
                        .LineUpDown(4) = 0
                        .LineUpDown(3) = 0
                        .LineUpDown(5) = 1
                    End If
                ' Design 7 sets only entry 4, leaving entry 2 as it was.
                Case 7
                    If hypothesis = 1 Then
                        .LineUpDown(4) = 1
                    ElseIf hypothesis = 2 Then
                        .LineUpDown(4) = 0
                    End If
                ' Design 8 always uses the pattern design 9 takes for hypothesis 2.
                Case 8
                    .LineUpDown(4) = 0
                    .LineUpDown(5) = 1
                ' Design 9 sets entries 4 and 5 to opposite values, swapped between the two
                ' hypotheses.
                Case 9
                    If hypothesis = 1 Then
                        .LineUpDown(4) = 1
                        .LineUpDown(5) = 0
                    ElseIf hypothesis = 2 Then
                        .LineUpDown(4) = 0
                        .LineUpDown(5) = 1
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Copies design, stage counts, hypothesis, sides, alpha, beta and the four spending records to
    ''' target. Allocation then runs on both source and target, each sized by its own NumStages,
    ''' after the copy.
    ''' </summary>
    Private Sub CopyLookSettings(ByRef source As BoundaryCalculator.LookType, ByRef target As BoundaryCalculator.LookType)
        ' Only these settings and the four spending records are copied. Means, sizes, information,
        ' Del and the Hold fields stay as they were on target.
        target.GSDesign = source.GSDesign
        target.NumStages = source.NumStages
        target.NumStagesData = source.NumStagesData
        ' AlternativeHypoHold, TestAlphaHold and TestBetaHold are not among the copied fields.
        target.AlternativeHypo = source.AlternativeHypo
        target.Sides = source.Sides
        target.TestAlpha = source.TestAlpha
        target.TestBeta = source.TestBeta
        ' CopySpendingFunction receives the source record first and the target record second for
        ' each of the four records.
        BoundaryCalculator.CopySpendingFunction(source.BoundaryEfficacySpending, target.BoundaryEfficacySpending)
        BoundaryCalculator.CopySpendingFunction(source.BoundaryHarmSpending, target.BoundaryHarmSpending)
        BoundaryCalculator.CopySpendingFunction(source.BoundaryFutilityEfficacySpending, target.BoundaryFutilityEfficacySpending)
        BoundaryCalculator.CopySpendingFunction(source.BoundaryFutilityHarmSpending, target.BoundaryFutilityHarmSpending)
        ' target.NumStages was set from source above, so both sides are allocated with the same
        ' stage count.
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
