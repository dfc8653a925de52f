Partial Module DesignWorkflow

    ''' <summary>
    ''' Runs one multi-stage boundary design from the panel settings in panelObjects and the numeric
    ''' arguments. It fills looks(0) with the design inputs, sets up the spending functions the
    ''' chosen design needs, and computes boundaries on working clones of looks. It then builds the
    ''' alternative table to get power and may stop there when solving. Otherwise it builds the null
    ''' table, stores the results and writes the enabled reports. Nearly every argument is ByRef,
    ''' and many are outputs that the caller reads back: the formats, the report flags, the power
    ''' and alpha pairs, overlapCounts, plotStages and plotNames.
    ''' </summary>
    Private Sub RunDesign(ByRef solveFor As Integer, ByRef targetValue As Double, ByRef searchDirection As Integer, ByRef resultRow As Integer,
                          ByRef mean1 As Double, ByRef mean2 As Double, ByRef margin As Double, ByRef sigma1 As Double, ByRef sigma2 As Double,
                          ByRef alpha As Double, ByRef n1 As Double, ByRef n2 As Double, ByRef alphaLower As Double, ByRef alphaUpper As Double,
                          ByRef powerLower As Double, ByRef powerUpper As Double, ByRef power As Double, ByRef achievedAlpha As Double,
                          ByRef infinityValue As Double, ByRef formatWidth As Double, ByRef designMean1 As Double,
                          ByRef looks As BoundaryCalculator.LookType(), ByRef stageCount As Integer, ByRef firstLook As Integer,
                          ByRef lookIndex As Integer, ByRef lastLook As Integer, ByRef simulationCount As Integer, ByRef randomSeed As Double,
                          ByRef useRandomSeed As Boolean, ByRef overlapCounts As Integer(), ByRef plotStages As Integer(),
                          ByRef errorMessage As String, ByRef sideCount As Integer, ByRef showNumericReport As Integer,
                          ByRef showSpendingReport As Integer, ByRef showDetailReport As Integer, ByRef showConditionalReport As Integer,
                          ByRef showStageReport As Integer, ByRef showStageBetaReport As Integer,
                          ByRef panelObjects As PassStructures.PanelObjType(), ByRef coordinateList As Object(), ByRef plotCount As Integer,
                          ByRef resultIndex As Integer, ByRef sectionList As PassStructures.SectionListType(), ByRef boundaryMode As Integer,
                          ByRef powerSelector As Integer, ByRef alphaFormat As String, ByRef valueFormat As String, ByRef probabilityFormat As String,
                          ByRef boundFormat As String, ByRef meanFormat As String, ByRef sampleFormat As String, ByRef powerFormat As String,
                          ByRef infoFormat As String, ByRef deltaFormat As String, ByRef conditionalFormat As String, ByRef stageFormat As String,
                          ByRef testAlpha As Double, ByRef testBeta As Double, ByRef plotNames As String(),
                          ByRef subjects As BoundaryCalculator.GSSubjectType(), ByRef sequential As BoundaryCalculator.GroupSequentialType,
                          ByRef meanInfo As BoundaryCalculator.GSMeanType, ByRef rulers As PassStructures.RulerType(),
                          ByRef panel As PASS_2025.PanelFrm, ByRef header As PassStructures.HeType)
        Dim resultLow, resultHigh As Double
        ' altTable and nullTable are filled by the two CalculateBoundaryTable calls and read row
        ' by row in WriteDesignReport. Depending on the design, that method uses columns 0, 1 and
        ' 4 to 11.
        Dim altTable(,), nullTable(,) As Object
        ' altStat1 and altStat2 hold the alternative table's statistics, and nullStat1 and
        ' nullStat2 hold the null table's. Each pair goes only to its own WriteDesignReport call,
        ' where the first value of the pair can appear in the footer.
        Dim altStat1, altStat2, nullStat1, nullStat2 As Double
        Dim infoSpacing As Object
        ' stage, index and copyIndex are shared by every design case, and each loop sets its own
        ' start value. lookIndex arrives ByRef and is overwritten before each use, so the caller's
        ' value is never read.
        Dim stage, index, copyIndex As Integer
        Dim futilityAlpha As Double
        Dim rowCount As Integer
        Dim count1, count2, normalizeStatus As Integer
        Dim message1, message2 As String
        ' numberOfStages bounds every per-stage array and is later copied into looks(0).NumStages.
        ' CInt rounds a fractional panel value to the nearest whole number and sends halves to the
        ' even neighbour, so 2.5 becomes 2 and 3.5 becomes 4.
        Dim numberOfStages As Integer = CInt(panelObjects(ConstantTable2.ConstantHashValue(1637)).ValueArray(0))

        ' looks is sized to numberOfStages + 1 because the boundary code clones indices 0 through
        ' stageCount + 1. Index 0 holds the design inputs.
        ReDim looks(numberOfStages + 1)
        ' infinityValue is returned to the caller. It is the marker that the overlap tests in
        ' designs 6 and 9 compare absolute lower bounds against, and it is also passed to the
        ' tables, the plot builder and every report writer.
        infinityValue = ConstantTable2.ConstantKeyValue(20)
        ' These formats use formatWidth as passed in by the caller. formatWidth is reset further
        ' down, so moving that reset above this block would change every format.
        sampleFormat = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(1711)).ValueArray(0), formatWidth)
        ' Each format pairs its own panel field with the shared formatWidth. The resulting strings
        ' are returned ByRef and passed to the report writers at the end of the method.
        probabilityFormat = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(1712)).ValueArray(0), formatWidth)
        deltaFormat = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(2076)).ValueArray(0), formatWidth)
        conditionalFormat = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(1814)).ValueArray(0), formatWidth)
        infoFormat = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(1264)).ValueArray(0), formatWidth)
        valueFormat = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(1713)).ValueArray(0), formatWidth)
        meanFormat = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(1714)).ValueArray(0), formatWidth)
        alphaFormat = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(1715)).ValueArray(0), formatWidth)
        powerFormat = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(1718)).ValueArray(0), formatWidth)
        boundFormat = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(1716)).ValueArray(0), formatWidth)
        stageFormat = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(1717)).ValueArray(0), formatWidth)
        ' tType is fixed at 0 here. It is the value later passed to ComputeInformation and
        ' StoreDesignResults.
        meanInfo.tType = 0
        ' boundaryMode is the first argument of every spending setup call. It also decides whether
        ' design 3 negates the efficacy or harm upper bound when storing it, and how many stage
        ' reports designs 3, 6 and 9 write.
        boundaryMode = CInt(panelObjects(ConstantTable2.ConstantHashValue(1652)).ValueArray(0))
        ' The panel value is zero-based, hence the + 1. The Select below maps 1 to 1, 2 to 7 and 3
        ' to 6. Any other value passes through unchanged to the design cases 1 to 9 handled later.
        looks(0).GSDesign = CInt(panelObjects(ConstantTable2.ConstantHashValue(1645)).ValueArray(0) + 1)

        Select Case looks(0).GSDesign
            Case 1
                looks(0).GSDesign = 1
            Case 2
                looks(0).GSDesign = 7
            Case 3
                looks(0).GSDesign = 6
        End Select

        simulationCount = CInt(panelObjects(ConstantTable2.ConstantHashValue(1695)).ValueArray(0))
        ' Fewer than two simulations is not accepted. A count of 0, 1 or any negative value is
        ' replaced by the hash constant 541 before it reaches the tables and the report heading.
        If simulationCount < 2 Then
            simulationCount = ConstantTable2.ConstantHashValue(541)
        End If
        ' powerSelector is read once and used in four places: both CalculateBoundaryTable calls,
        ' the choice of power and achievedAlpha, the design lookup check in WriteDesignReport, and
        ' that method's footer, where 1 gives a fixed closing line.
        powerSelector = CInt(panelObjects(ConstantTable2.ConstantHashValue(1699)).ValueArray(0))
        ' The six report flags are read here, before any computation, but they are consulted only
        ' after the results are stored. When a solve run exits early, they have no effect. Any
        ' nonzero value turns the matching report on.
        showNumericReport = CInt(panelObjects(ConstantTable2.ConstantHashValue(1703)).ValueArray(0))
        showDetailReport = CInt(panelObjects(ConstantTable2.ConstantHashValue(1704)).ValueArray(0))
        showSpendingReport = CInt(panelObjects(ConstantTable2.ConstantHashValue(2074)).ValueArray(0))
        showConditionalReport = CInt(panelObjects(ConstantTable2.ConstantHashValue(1705)).ValueArray(0))
        showStageReport = CInt(panelObjects(ConstantTable2.ConstantHashValue(1706)).ValueArray(0))
        showStageBetaReport = CInt(panelObjects(ConstantTable2.ConstantHashValue(1707)).ValueArray(0))

        ' Designs 1, 4 and 7 take their direction from one panel field and are one-sided. Designs
        ' 2, 5 and 8 use direction 0 with two sides. Designs 3, 6 and 9 read a different panel
        ' field but still count two sides.
        Select Case looks(0).GSDesign
            Case 1
                ' The direction field is zero-based, so panel entry 0 becomes direction 1 and
                ' entry 1 becomes direction 2. Designs 1, 4 and 7 all read field 670, so they
                ' share one direction setting. Designs 3, 6 and 9 share field 1649.
                looks(0).AlternativeHypo = CInt(panelObjects(ConstantTable2.ConstantHashValue(670)).ValueArray(0) + 1)
                sideCount = 1
            Case 2
                ' Direction 0 set here later selects the key 8 Sides constant and the first
                ' direction label in the next Select.
                looks(0).AlternativeHypo = 0
                sideCount = 2
            Case 3
                looks(0).AlternativeHypo = CInt(panelObjects(ConstantTable2.ConstantHashValue(1649)).ValueArray(0) + 1)
                sideCount = 2
            Case 4
                looks(0).AlternativeHypo = CInt(panelObjects(ConstantTable2.ConstantHashValue(670)).ValueArray(0) + 1)
                sideCount = 1
            Case 5
                looks(0).AlternativeHypo = 0
                sideCount = 2
            Case 6
                looks(0).AlternativeHypo = CInt(panelObjects(ConstantTable2.ConstantHashValue(1649)).ValueArray(0) + 1)
                sideCount = 2
            Case 7
                looks(0).AlternativeHypo = CInt(panelObjects(ConstantTable2.ConstantHashValue(670)).ValueArray(0) + 1)
                sideCount = 1
            Case 8
                looks(0).AlternativeHypo = 0
                sideCount = 2
            Case 9
                looks(0).AlternativeHypo = CInt(panelObjects(ConstantTable2.ConstantHashValue(1649)).ValueArray(0) + 1)
                sideCount = 2
        End Select
        ' The Prepare*Looks routines force AlternativeHypo to 2 on their working copies. After
        ' each design's boundaries are cloned back, this held value restores the user's direction.
        looks(0).AlternativeHypoHold = looks(0).AlternativeHypo

        ' Setting the sides
        Select Case looks(0).AlternativeHypo
            ' Direction 0 gets the same Sides constant that the two-sided Prepare calls use as
            ' their alpha divisor. Directions 1 and 2 get the key 0 constant.
            Case 0
                looks(0).Sides = ConstantTable2.ConstantKeyValue(8)
                ' AltHypoStr is the direction text printed in the heading of each design table. A
                ' direction outside 0 to 2 matches no case, so Sides and AltHypoStr keep whatever
                ' looks(0) already held.
                looks(0).AltHypoStr = StringTable.GetText(885841)
            Case 1
                looks(0).Sides = ConstantTable2.ConstantKeyValue(0)
                looks(0).AltHypoStr = StringTable.GetText(886201)
            Case 2
                looks(0).Sides = ConstantTable2.ConstantKeyValue(0)
                looks(0).AltHypoStr = StringTable.GetText(886251)
        End Select

        ' Designs 3, 6 and 9 replace the direction text set above with one shared label, whichever
        ' direction was chosen.
        Select Case looks(0).GSDesign
            Case 3
                looks(0).AltHypoStr = StringTable.GetText(886315)
            Case 6
                looks(0).AltHypoStr = StringTable.GetText(886315)
            Case 9
                looks(0).AltHypoStr = StringTable.GetText(886315)
        End Select

        With looks(0)
            ' The design means go straight into looks(0). DeltaDesign is mean1 minus mean2, so
            ' mean1 10 and mean2 8 give 2, and DeltaData starts equal to that difference.
            .Mean1Design = mean1
            .Mean2Design = mean2
            .NoninferiorityMargin = margin
            .DeltaDesign = .Mean1Design - .Mean2Design
            .DeltaData = .DeltaDesign

            count1 = 0
            count2 = 0
            Dim values1(1), values2(1) As Double
            message1 = ""
            message2 = ""

            Dim sigma1List As String = CStr(panelObjects(ConstantTable2.ConstantHashValue(1987)).ValueArray(0))
            Dim sigma2List As String = CStr(panelObjects(ConstantTable2.ConstantHashValue(1988)).ValueArray(0))

            ' Both sigma lists are parsed with the same extra arguments. Each call writes only its
            ' own count, value array and message, so a list that fails to parse leaves the other
            ' list's outputs as they were set.
            DelimitedTextParser.ParseNumberList(sigma1List, StringTable.GetText(886336), ConstantTable2.ConstantKeyValue(140), ConstantTable2.ConstantKeyValue(141), count1, values1, message1)
            DelimitedTextParser.ParseNumberList(sigma2List, StringTable.GetText(886336), ConstantTable2.ConstantKeyValue(140), ConstantTable2.ConstantKeyValue(141), count2, values2, message2)

            ' Exactly one delta entry is kept. Del is sized by NumDels, which gives slots 0 and 1,
            ' and only slot 1 is filled. The boundary copy-back loops and WriteDesignReport all
            ' read Del(1).
            .iDelRptId = 1
            .NumDels = 1
            ReDim .Del(.NumDels)
            ' Del(1) carries the delta, with mean1 as FirstMoment and mean2 as SecondMoment.
            ' WriteDesignReport prints SecondMoment, with the margin added or subtracted, in the
            ' null heading, and prints FirstMoment in the alternative heading.
            .Del(1).Delta = .DeltaDesign
            .Del(1).FirstMoment = .Mean1Design
            .Del(1).SecondMoment = .Mean2Design
            .DelDesignFlag = 1
        End With

        ' Delta is set outside the With block but from the same DeltaDesign, so Delta, DeltaData
        ' and Del(1).Delta all start equal.
        looks(0).Delta = looks(0).DeltaDesign
        ' designMean1 returns mean1 to the caller unchanged.
        designMean1 = mean1
        ' This reset happens after all formats have been built and affects only later users of
        ' formatWidth.
        formatWidth = ConstantTable2.ConstantKeyValue(5)
        ' NumStages must be set before the spending setups below, which receive
        ' looks(0).NumStages. It must also precede CopyStageSigmas, ComputeInformation and
        ' CopyLookSettings, which loop over it or size arrays by it.
        looks(0).NumStages = numberOfStages

        ' Every design sets up efficacy spending (1, 0). Designs 3, 6 and 9 add harm spending (1,
        ' 1). Designs 4 to 9 add futility-for-efficacy spending (2, 2), and designs 6 and 9 add
        ' futility-for-harm spending (2, 3). Futility functions use futilityAlpha, read from the
        ' same field as testBeta.
        Select Case looks(0).GSDesign
            Case 1
                ' For efficacy and harm setups, the two slots after field 1666 or 1673 receive
                ' panelObjects(0), where the futility setups pass their own fields. The efficacy
                ' setup is always the first call of a case. errorMessage is passed ByRef to every
                ' call but checked only once after the Select, so every call of a case runs before
                ' any message can end the method.
                BoundaryCalculator.SetupSpendingFunction(boundaryMode, 1, 0, panelObjects(ConstantTable2.ConstantHashValue(1656)), panelObjects(ConstantTable2.ConstantHashValue(1658)), panelObjects(ConstantTable2.ConstantHashValue(1660)), panelObjects(ConstantTable2.ConstantHashValue(1662)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1666)), panelObjects(0), panelObjects(0), panelObjects(ConstantTable2.ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, sideCount, errorMessage)
            Case 2
                BoundaryCalculator.SetupSpendingFunction(boundaryMode, 1, 0, panelObjects(ConstantTable2.ConstantHashValue(1656)), panelObjects(ConstantTable2.ConstantHashValue(1658)), panelObjects(ConstantTable2.ConstantHashValue(1660)), panelObjects(ConstantTable2.ConstantHashValue(1662)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1666)), panelObjects(0), panelObjects(0), panelObjects(ConstantTable2.ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, sideCount, errorMessage)
            Case 3
                BoundaryCalculator.SetupSpendingFunction(boundaryMode, 1, 0, panelObjects(ConstantTable2.ConstantHashValue(1656)), panelObjects(ConstantTable2.ConstantHashValue(1658)), panelObjects(ConstantTable2.ConstantHashValue(1660)), panelObjects(ConstantTable2.ConstantHashValue(1662)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1666)), panelObjects(0), panelObjects(0), panelObjects(ConstantTable2.ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, sideCount, errorMessage)
                BoundaryCalculator.SetupSpendingFunction(boundaryMode, 1, 1, panelObjects(ConstantTable2.ConstantHashValue(1668)), panelObjects(ConstantTable2.ConstantHashValue(1669)), panelObjects(ConstantTable2.ConstantHashValue(1670)), panelObjects(ConstantTable2.ConstantHashValue(1671)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1673)), panelObjects(0), panelObjects(0), panelObjects(ConstantTable2.ConstantHashValue(1672)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryHarmSpending, sideCount, errorMessage)
            Case 4
                ' futilityAlpha is normalised from field 1675 and replaces alpha as the error rate
                ' for the futility setups. Designs 1 to 3 never read it.
                futilityAlpha = NumericHelpers.GetNumberNormalized(panelObjects(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.SetupSpendingFunction(boundaryMode, 1, 0, panelObjects(ConstantTable2.ConstantHashValue(1656)), panelObjects(ConstantTable2.ConstantHashValue(1658)), panelObjects(ConstantTable2.ConstantHashValue(1660)), panelObjects(ConstantTable2.ConstantHashValue(1662)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1666)), panelObjects(0), panelObjects(0), panelObjects(ConstantTable2.ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, sideCount, errorMessage)
                ' The futility-for-efficacy call passes the mode pair 2, 2, fields 1676 to 1683
                ' for its function, and field 1692, which the futility-for-harm setup in designs 6
                ' and 9 also receives.
                BoundaryCalculator.SetupSpendingFunction(boundaryMode, 2, 2, panelObjects(ConstantTable2.ConstantHashValue(1676)), panelObjects(ConstantTable2.ConstantHashValue(1678)), panelObjects(ConstantTable2.ConstantHashValue(1679)), panelObjects(ConstantTable2.ConstantHashValue(1680)), futilityAlpha, panelObjects(ConstantTable2.ConstantHashValue(1682)), panelObjects(ConstantTable2.ConstantHashValue(1683)), panelObjects(ConstantTable2.ConstantHashValue(1692)), panelObjects(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, sideCount, errorMessage)
            Case 5
                futilityAlpha = NumericHelpers.GetNumberNormalized(panelObjects(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.SetupSpendingFunction(boundaryMode, 1, 0, panelObjects(ConstantTable2.ConstantHashValue(1656)), panelObjects(ConstantTable2.ConstantHashValue(1658)), panelObjects(ConstantTable2.ConstantHashValue(1660)), panelObjects(ConstantTable2.ConstantHashValue(1662)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1666)), panelObjects(0), panelObjects(0), panelObjects(ConstantTable2.ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, sideCount, errorMessage)
                BoundaryCalculator.SetupSpendingFunction(boundaryMode, 2, 2, panelObjects(ConstantTable2.ConstantHashValue(1676)), panelObjects(ConstantTable2.ConstantHashValue(1678)), panelObjects(ConstantTable2.ConstantHashValue(1679)), panelObjects(ConstantTable2.ConstantHashValue(1680)), futilityAlpha, panelObjects(ConstantTable2.ConstantHashValue(1682)), panelObjects(ConstantTable2.ConstantHashValue(1683)), panelObjects(ConstantTable2.ConstantHashValue(1692)), panelObjects(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, sideCount, errorMessage)
            Case 6
                futilityAlpha = NumericHelpers.GetNumberNormalized(panelObjects(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.SetupSpendingFunction(boundaryMode, 1, 0, panelObjects(ConstantTable2.ConstantHashValue(1656)), panelObjects(ConstantTable2.ConstantHashValue(1658)), panelObjects(ConstantTable2.ConstantHashValue(1660)), panelObjects(ConstantTable2.ConstantHashValue(1662)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1666)), panelObjects(0), panelObjects(0), panelObjects(ConstantTable2.ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, sideCount, errorMessage)
                BoundaryCalculator.SetupSpendingFunction(boundaryMode, 1, 1, panelObjects(ConstantTable2.ConstantHashValue(1668)), panelObjects(ConstantTable2.ConstantHashValue(1669)), panelObjects(ConstantTable2.ConstantHashValue(1670)), panelObjects(ConstantTable2.ConstantHashValue(1671)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1673)), panelObjects(0), panelObjects(0), panelObjects(ConstantTable2.ConstantHashValue(1672)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryHarmSpending, sideCount, errorMessage)
                BoundaryCalculator.SetupSpendingFunction(boundaryMode, 2, 2, panelObjects(ConstantTable2.ConstantHashValue(1676)), panelObjects(ConstantTable2.ConstantHashValue(1678)), panelObjects(ConstantTable2.ConstantHashValue(1679)), panelObjects(ConstantTable2.ConstantHashValue(1680)), futilityAlpha, panelObjects(ConstantTable2.ConstantHashValue(1682)), panelObjects(ConstantTable2.ConstantHashValue(1683)), panelObjects(ConstantTable2.ConstantHashValue(1692)), panelObjects(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, sideCount, errorMessage)
                ' Futility-for-harm uses its own fields 1685 to 1691 and the mode pair 2, 3. It
                ' shares futilityAlpha and field 1692 with futility-for-efficacy.
                BoundaryCalculator.SetupSpendingFunction(boundaryMode, 2, 3, panelObjects(ConstantTable2.ConstantHashValue(1685)), panelObjects(ConstantTable2.ConstantHashValue(1686)), panelObjects(ConstantTable2.ConstantHashValue(1687)), panelObjects(ConstantTable2.ConstantHashValue(1688)), futilityAlpha, panelObjects(ConstantTable2.ConstantHashValue(1690)), panelObjects(ConstantTable2.ConstantHashValue(1691)), panelObjects(ConstantTable2.ConstantHashValue(1692)), panelObjects(ConstantTable2.ConstantHashValue(1689)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityHarmSpending, sideCount, errorMessage)
            Case 7
                futilityAlpha = NumericHelpers.GetNumberNormalized(panelObjects(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
                ' Designs 7 to 9 pass panel field 1681 as the last field argument for efficacy,
                ' where designs 1 to 6 pass 1664. Design 9 also passes 1689 for harm. Keep these
                ' per case when merging branches.
                BoundaryCalculator.SetupSpendingFunction(boundaryMode, 1, 0, panelObjects(ConstantTable2.ConstantHashValue(1656)), panelObjects(ConstantTable2.ConstantHashValue(1658)), panelObjects(ConstantTable2.ConstantHashValue(1660)), panelObjects(ConstantTable2.ConstantHashValue(1662)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1666)), panelObjects(0), panelObjects(0), panelObjects(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, sideCount, errorMessage)
                BoundaryCalculator.SetupSpendingFunction(boundaryMode, 2, 2, panelObjects(ConstantTable2.ConstantHashValue(1676)), panelObjects(ConstantTable2.ConstantHashValue(1678)), panelObjects(ConstantTable2.ConstantHashValue(1679)), panelObjects(ConstantTable2.ConstantHashValue(1680)), futilityAlpha, panelObjects(ConstantTable2.ConstantHashValue(1682)), panelObjects(ConstantTable2.ConstantHashValue(1683)), panelObjects(ConstantTable2.ConstantHashValue(1692)), panelObjects(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, sideCount, errorMessage)
            Case 8
                futilityAlpha = NumericHelpers.GetNumberNormalized(panelObjects(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.SetupSpendingFunction(boundaryMode, 1, 0, panelObjects(ConstantTable2.ConstantHashValue(1656)), panelObjects(ConstantTable2.ConstantHashValue(1658)), panelObjects(ConstantTable2.ConstantHashValue(1660)), panelObjects(ConstantTable2.ConstantHashValue(1662)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1666)), panelObjects(0), panelObjects(0), panelObjects(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, sideCount, errorMessage)
                BoundaryCalculator.SetupSpendingFunction(boundaryMode, 2, 2, panelObjects(ConstantTable2.ConstantHashValue(1676)), panelObjects(ConstantTable2.ConstantHashValue(1678)), panelObjects(ConstantTable2.ConstantHashValue(1679)), panelObjects(ConstantTable2.ConstantHashValue(1680)), futilityAlpha, panelObjects(ConstantTable2.ConstantHashValue(1682)), panelObjects(ConstantTable2.ConstantHashValue(1683)), panelObjects(ConstantTable2.ConstantHashValue(1692)), panelObjects(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, sideCount, errorMessage)
            Case 9
                futilityAlpha = NumericHelpers.GetNumberNormalized(panelObjects(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.SetupSpendingFunction(boundaryMode, 1, 0, panelObjects(ConstantTable2.ConstantHashValue(1656)), panelObjects(ConstantTable2.ConstantHashValue(1658)), panelObjects(ConstantTable2.ConstantHashValue(1660)), panelObjects(ConstantTable2.ConstantHashValue(1662)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1666)), panelObjects(0), panelObjects(0), panelObjects(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, sideCount, errorMessage)
                BoundaryCalculator.SetupSpendingFunction(boundaryMode, 1, 1, panelObjects(ConstantTable2.ConstantHashValue(1668)), panelObjects(ConstantTable2.ConstantHashValue(1669)), panelObjects(ConstantTable2.ConstantHashValue(1670)), panelObjects(ConstantTable2.ConstantHashValue(1671)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1673)), panelObjects(0), panelObjects(0), panelObjects(ConstantTable2.ConstantHashValue(1689)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryHarmSpending, sideCount, errorMessage)
                BoundaryCalculator.SetupSpendingFunction(boundaryMode, 2, 2, panelObjects(ConstantTable2.ConstantHashValue(1676)), panelObjects(ConstantTable2.ConstantHashValue(1678)), panelObjects(ConstantTable2.ConstantHashValue(1679)), panelObjects(ConstantTable2.ConstantHashValue(1680)), futilityAlpha, panelObjects(ConstantTable2.ConstantHashValue(1682)), panelObjects(ConstantTable2.ConstantHashValue(1683)), panelObjects(ConstantTable2.ConstantHashValue(1692)), panelObjects(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, sideCount, errorMessage)
                BoundaryCalculator.SetupSpendingFunction(boundaryMode, 2, 3, panelObjects(ConstantTable2.ConstantHashValue(1685)), panelObjects(ConstantTable2.ConstantHashValue(1686)), panelObjects(ConstantTable2.ConstantHashValue(1687)), panelObjects(ConstantTable2.ConstantHashValue(1688)), futilityAlpha, panelObjects(ConstantTable2.ConstantHashValue(1690)), panelObjects(ConstantTable2.ConstantHashValue(1691)), panelObjects(ConstantTable2.ConstantHashValue(1692)), panelObjects(ConstantTable2.ConstantHashValue(1689)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityHarmSpending, sideCount, errorMessage)
        End Select

        ' Any non-empty message from setup ends the run before stage arrays are allocated or
        ' boundaries are computed.
        If errorMessage > "" Then
            Exit Sub
        End If

        ' FuncID and FuncParm are re-read after setup. FuncParm must be set before the name is
        ' built, because IDs 0 and 6 embed it in the name text.
        looks(0).BoundaryEfficacySpending.FuncID = CInt(panelObjects(ConstantTable2.ConstantHashValue(1656)).ValueArray(0))
        ' FuncParm defaults to the key 5 constant. Only IDs 0 and 6 overwrite it, from fields 1658
        ' and 1660, the same fields passed to the efficacy setup above.
        looks(0).BoundaryEfficacySpending.FuncParm = ConstantTable2.ConstantKeyValue(5)
        Select Case looks(0).BoundaryEfficacySpending.FuncID
            Case 0
                looks(0).BoundaryEfficacySpending.FuncParm = NumericHelpers.GetNumberNormalized(panelObjects(ConstantTable2.ConstantHashValue(1658)).ValueArray(0))
            Case 6
                looks(0).BoundaryEfficacySpending.FuncParm = NumericHelpers.GetNumberNormalized(panelObjects(ConstantTable2.ConstantHashValue(1660)).ValueArray(0))
        End Select
        ' ID 7 has an empty case, and an ID above 7 matches nothing. In both cases Name keeps
        ' whatever value it held before this Select.
        Select Case looks(0).BoundaryEfficacySpending.FuncID
            Case 3
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetText(891675)
            Case 4
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetText(891663)
            Case 5
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetText(890157)
            Case 6
                ' FuncParm is turned into text with Double.ToString(), which follows the current
                ' culture's number format, so the decimal mark inside the name can differ between
                ' machines.
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetText(890130) & looks(0).BoundaryEfficacySpending.FuncParm.ToString() & StringTable.GetText(890217)
            Case 0
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetText(890189) & looks(0).BoundaryEfficacySpending.FuncParm.ToString() & StringTable.GetText(890217)
            Case 1
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetText(890280)
            Case 2
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetText(890260)
            Case 7
        End Select
        ' InitialK is normalised and then rounded by CInt, which sends halves to the even
        ' neighbour: 2.5 gives 2 and 3.5 gives 4.
        looks(0).InitialK = CInt(NumericHelpers.GetNumberNormalized(panelObjects(ConstantTable2.ConstantHashValue(1989)).ValueArray(0)))

        ' testAlpha mirrors alpha and is returned to the caller. It is also the rate passed to the
        ' conditional-power and stage reports.
        testAlpha = alpha
        ' testBeta comes from the same panel field as futilityAlpha, so the futility error rate
        ' and the reported beta always agree.
        testBeta = NumericHelpers.GetNumberNormalized(panelObjects(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
        ' Each rate is stored twice. The Prepare routines replace TestAlpha on the working copies,
        ' and after every clone-back the Hold values are written back into TestAlpha and TestBeta
        ' on each element of looks.
        looks(0).TestAlpha = testAlpha
        looks(0).TestAlphaHold = testAlpha
        looks(0).TestBeta = testBeta
        looks(0).TestBetaHold = testBeta
        ' Per-stage arrays are sized numberOfStages. Index 0 holds the overall value and indices 1
        ' to numberOfStages hold each stage.
        ReDim looks(0).Sig1K(numberOfStages)
        ReDim looks(0).Sig2K(numberOfStages)
        ReDim looks(0).Sig1Stg(numberOfStages)
        ReDim looks(0).Sig2Stg(numberOfStages)
        ReDim looks(0).Sig1KIn(numberOfStages)
        ReDim looks(0).Sig2KIn(numberOfStages)
        ReDim looks(0).Sig1StgIn(numberOfStages)
        ReDim looks(0).Sig2StgIn(numberOfStages)
        ReDim looks(0).Sample1Size(numberOfStages)
        ReDim looks(0).Sample2Size(numberOfStages)
        ReDim looks(0).N1In(numberOfStages)
        ReDim looks(0).N2In(numberOfStages)
        ' Index 0 of each sample-size array holds the totals n1 and n2. ComputeInformation scales
        ' these totals by each stage's information proportion.
        looks(0).Sample1Size(0) = n1
        looks(0).Sample2Size(0) = n2
        ' The last stage always carries the full sample size. Per-stage sizes for earlier stages
        ' are filled in by ComputeInformation.
        looks(0).Sample1Size(numberOfStages) = looks(0).Sample1Size(0)
        looks(0).Sample2Size(numberOfStages) = looks(0).Sample2Size(0)
        ' AllocateArrays must run before Sigma1(0) and Sigma2(0) are assigned.
        meanInfo.AllocateArrays()
        ' The overall sigmas go into both looks(0) and meanInfo. CopyStageSigmas later spreads
        ' Sig1K(0) and Sig2K(0) across all stages, and WriteDesignReport prints meanInfo.Sigma1(0)
        ' in its heading.
        looks(0).Sig1K(0) = sigma1
        looks(0).Sig2K(0) = sigma2
        meanInfo.Sigma1(0) = sigma1
        meanInfo.Sigma2(0) = sigma2
        ' InfoVal is allocated here and again inside ComputeInformation, whose ReDim replaces this
        ' array. InfoPropsAct is the array the spacing step fills, and the equal-spacing loop
        ' leaves its index 0 untouched.
        ReDim looks(0).InfoVal(numberOfStages)
        ReDim looks(0).InfoPropsAct(numberOfStages)
        ' A spacing value other than 0 or 1 skips both branches below. Every InfoPropsAct entry
        ' then stays zero, and ComputeInformation computes zero stage sample sizes and zero
        ' information.
        infoSpacing = panelObjects(ConstantTable2.ConstantHashValue(1639)).ValueArray(0)

        ' Equal spacing uses stage / numberOfStages for each interim look. For example, 4 stages
        ' give 0.25, 0.5 and 0.75, and the last look is set to the key 0 constant. With a single
        ' stage the loop does not run.
        If infoSpacing = 0 Then
            For stage = 1 To numberOfStages - 1
                ' Both operands are Integer, but the VB / operator always divides in floating
                ' point, so stage 1 of 4 gives 0.25 rather than 0.
                looks(0).InfoPropsAct(stage) = stage / numberOfStages
            Next
            looks(0).InfoPropsAct(numberOfStages) = ConstantTable2.ConstantKeyValue(0)
        ElseIf infoSpacing = 1 Then
            ' The status is zeroed first. If NormalizeValues leaves it untouched, the run
            ' continues with whatever proportions that call wrote.
            normalizeStatus = 0
            ' Custom spacing is read from a text list. Status 1, 2 and 3 each end the run with a
            ' separate message, and any other status continues.
            BoundaryCalculator.NormalizeValues(numberOfStages, Trim(CStr(panelObjects(ConstantTable2.ConstantHashValue(1641)).ValueArray(0))), looks(0).InfoPropsAct, normalizeStatus)
            If normalizeStatus = 1 Then
                errorMessage = StringTable.GetText(890246)
                Exit Sub
            End If
            If normalizeStatus = 2 Then
                errorMessage = StringTable.GetText(890307)
                Exit Sub
            End If
            If normalizeStatus = 3 Then
                errorMessage = StringTable.GetText(890375)
                Exit Sub
            End If
        End If

        ' stageCount is the working stage count from here on. Every working array below is
        ' declared with upper bound stageCount + 1, and every clone loop runs from 0 to stageCount
        ' + 1.
        stageCount = looks(0).NumStages
        ' CopyStageSigmas must run before ComputeInformation, which reads Sig1K at each stage.
        ' ComputeInformation also needs InfoPropsAct filled by the spacing step above.
        CopyStageSigmas(looks(0))
        firstLook = 0
        ' firstLook and lastLook are both 0, so every lookIndex loop below touches only looks(0).
        ' looks(1) to looks(stageCount + 1) still get cloned back and forth.
        lastLook = firstLook
        ComputeInformation(looks(0), meanInfo.tType)
        ' Only looks(1) to looks(NumStages) receive copied settings. looks(NumStages + 1) keeps
        ' its default element.
        For stage = 1 To looks(0).NumStages
            ' Each call also reallocates the four spending arrays of looks(0), because
            ' CopyLookSettings allocates on its source too. This happens NumStages times, all
            ' before the ReDims in the next loop.
            CopyLookSettings(looks(0), looks(stage))
        Next

        ' These ReDims discard any previous nominal levels and low bounds and size them to
        ' NumStages, so the per-design copies below start from zeros.
        For lookIndex = 0 To lastLook
            ReDim looks(lookIndex).BoundaryEfficacySpending.NominalLevel(looks(lookIndex).NumStages)
            ReDim looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(looks(lookIndex).NumStages)
            ReDim looks(lookIndex).BoundaryHarmSpending.NominalLevel(looks(lookIndex).NumStages)
            ReDim looks(lookIndex).BoundaryHarmSpending.LowBoundZ(looks(lookIndex).NumStages)
            ReDim looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel(looks(lookIndex).NumStages)
            ReDim looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ(looks(lookIndex).NumStages)
            ReDim looks(lookIndex).BoundaryFutilityHarmSpending.NominalLevel(looks(lookIndex).NumStages)
            ReDim looks(lookIndex).BoundaryFutilityHarmSpending.LowBoundZ(looks(lookIndex).NumStages)
        Next

        ' Each design follows the same pattern. It clones looks into working arrays and turns each
        ' boundary into a one-sided problem. It computes the boundaries, clones the efficacy set
        ' back into looks, and then copies bounds, cumulative spending and nominal levels stage by
        ' stage into the matching spending function.
        Select Case looks(0).GSDesign
            Case 1
                ' Design 1 clones looks with no one-sided conversion, lets BuildStageBoundaries
                ' work on that clone, and then clones the whole array back. Afterwards looks holds
                ' whatever the boundary run changed in elements 0 to stageCount + 1.
                Dim boundaryLooks(stageCount + 1) As BoundaryCalculator.LookType
                CopyLooks(stageCount + 1, ConstantTable2.ConstantKeyValue(0), looks, boundaryLooks)
                BoundaryCalculator.BuildStageBoundaries(boundaryLooks, panel)
                CopyLooks(stageCount + 1, ConstantTable2.ConstantKeyValue(0), boundaryLooks, looks)
                For lookIndex = 0 To lastLook
                    For stage = 1 To looks(lookIndex).NumStages
                        ' Design 1 copies only the low bound, high bound and nominal level for
                        ' each stage. Unlike every other design, it makes no cumulative-spending
                        ' call here.
                        looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage) = looks(lookIndex).Del(1).EffectiveBoundLow(stage)
                        looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage) = looks(lookIndex).Del(1).EffectiveBoundUp(stage)
                        looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = looks(lookIndex).Del(1).AlphaNom(stage)
                    Next
                Next

            Case 2
                Dim boundaryLooks(stageCount + 1) As BoundaryCalculator.LookType
                CopyLooks(stageCount + 1, ConstantTable2.ConstantKeyValue(0), looks, boundaryLooks)
                BoundaryCalculator.BuildStageBoundaries(boundaryLooks, panel)
                CopyLooks(stageCount + 1, ConstantTable2.ConstantKeyValue(0), boundaryLooks, looks)
                For lookIndex = 0 To lastLook
                    ' Design 2 is the only case whose stage loop starts at 0. It stores one shared
                    ' low bound for efficacy and harm and splits the nominal level by the same
                    ' divisor that two-sided designs apply to TestAlpha.
                    For stage = 0 To looks(lookIndex).NumStages
                        looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage) = looks(lookIndex).Del(1).EffectiveBoundLow(stage)
                        looks(lookIndex).BoundaryHarmSpending.LowBoundZ(stage) = looks(lookIndex).Del(1).EffectiveBoundLow(stage)
                        looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage) = looks(lookIndex).Del(1).EffectiveBoundUp(stage)
                        looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = looks(lookIndex).Del(1).AlphaNom(stage) / ConstantTable2.ConstantKeyValue(8)
                        ' Source and target are the same spending function here. Designs 5 and 8
                        ' instead read from the working copy and write into looks.
                        BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, looks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                    Next
                Next

            Case 3
                Dim efficacyLooks(stageCount + 1) As BoundaryCalculator.LookType
                Dim harmLooks(stageCount + 1) As BoundaryCalculator.LookType
                ' The key 8 divisor splits TestAlpha between the efficacy side and the harm side.
                ' PrepareHarmLooks places the harm spending function in the efficacy slot, so
                ' BuildStageBoundaries computes the harm bound through the same path.
                PrepareEfficacyLooks(stageCount + 1, ConstantTable2.ConstantKeyValue(8), looks, efficacyLooks)
                PrepareHarmLooks(stageCount + 1, ConstantTable2.ConstantKeyValue(8), looks, harmLooks)
                BoundaryCalculator.BuildStageBoundaries(efficacyLooks, panel)
                BoundaryCalculator.BuildStageBoundaries(harmLooks, panel)
                ' Only efficacyLooks is cloned back into looks, and that replaces every field,
                ' including the Sides, TestAlpha and AlternativeHypo values that the Prepare
                ' routines changed. The Hold copies restore those fields. Harm results reach looks
                ' only through the per-stage copies below.
                For copyIndex = 0 To stageCount + 1
                    looks(copyIndex) = CType(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    ' Sides is set to the key 0 constant rather than restored from a held value.
                    ' This matches design 3's own value, because its direction comes from field
                    ' 1649 plus one, and directions 1 and 2 receive the key 0 Sides constant.
                    looks(copyIndex).Sides = ConstantTable2.ConstantKeyValue(0)
                Next
                For lookIndex = 0 To lastLook
                    For stage = 1 To looks(lookIndex).NumStages
                        ' TestDirection selects which side the efficacy bound sits on. In
                        ' direction 0 with boundaryMode 0, the upper bound is negated into a lower
                        ' bound. Other modes keep the sign as computed.
                        Select Case looks(lookIndex).BoundaryEfficacySpending.TestDirection
                            ' For example, an efficacy upper bound of 2.5 is stored as a lower
                            ' bound of -2.5 when boundaryMode is 0, and as 2.5 otherwise.
                            Case 0
                                If boundaryMode = 0 Then
                                    looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                Else
                                    looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                End If
                                ' In direction 0 the harm high bound is copied without negation.
                                ' In direction 1 the harm bound becomes a low bound instead and is
                                ' negated only under boundaryMode 0.
                                looks(lookIndex).BoundaryHarmSpending.HighBoundZ(stage) = harmLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                ' Efficacy spending comes from the efficacy run's efficacy slot,
                                ' and harm spending from the harm run's efficacy slot, because
                                ' PrepareHarmLooks moved the harm function there. Direction 0
                                ' copies the low side for efficacy and the high side for harm, and
                                ' direction 1 swaps these.
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, harmLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryHarmSpending)
                                ' SumSpending adds harm spending into the efficacy total. The
                                ' argument order differs by direction, and the target is the
                                ' efficacy function in both branches.
                                BoundaryCalculator.SumSpending(stage, looks(lookIndex).BoundaryHarmSpending, looks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                            Case 1
                                looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                If boundaryMode = 0 Then
                                    looks(lookIndex).BoundaryHarmSpending.LowBoundZ(stage) = -harmLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                Else
                                    looks(lookIndex).BoundaryHarmSpending.LowBoundZ(stage) = harmLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                End If
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, harmLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryHarmSpending)
                                BoundaryCalculator.SumSpending(stage, looks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryHarmSpending, looks(lookIndex).BoundaryEfficacySpending)
                        End Select
                        ' Nominal levels come from AlphaNom in both directions. Designs 4, 6, 7
                        ' and 9 instead derive them from the stored bound through
                        ' StandardNormalCdf.
                        looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = efficacyLooks(lookIndex).Del(1).AlphaNom(stage)
                        looks(lookIndex).BoundaryHarmSpending.NominalLevel(stage) = harmLooks(lookIndex).Del(1).AlphaNom(stage)
                    Next
                Next

            Case 4
                Dim efficacyLooks(stageCount + 1) As BoundaryCalculator.LookType
                Dim futilityLooks(stageCount + 1) As BoundaryCalculator.LookType
                ' Design 4 is one-sided, so both working copies use the key 0 constant as divisor.
                ' The two-sided designs 5 and 8 pass the key 8 constant.
                PrepareEfficacyLooks(stageCount + 1, ConstantTable2.ConstantKeyValue(0), looks, efficacyLooks)
                PrepareFutilityEfficacyLooks(stageCount + 1, ConstantTable2.ConstantKeyValue(0), looks, futilityLooks)
                ' overlapCounts is resized and zeroed before every spending computation, because
                ' ComputeSpendingTables reads it as input.
                ReDim overlapCounts(looks(0).NumStages)
                For index = 0 To looks(0).NumStages
                    overlapCounts(index) = 0
                Next
                ' Design 4 makes a single computation with no overlap search.
                BoundaryCalculator.ComputeSpendingTables(1, efficacyLooks, futilityLooks, overlapCounts, panel)
                For copyIndex = 0 To stageCount + 1
                    ' The clone-back restores the held direction and rates and sets Sides to the
                    ' key 0 constant. That is the value design 4 had before the Prepare calls,
                    ' since its direction is 1 or 2 from field 670.
                    looks(copyIndex) = CType(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    looks(copyIndex).Sides = ConstantTable2.ConstantKeyValue(0)
                Next
                For lookIndex = 0 To lastLook
                    For stage = 1 To looks(lookIndex).NumStages
                        Select Case looks(lookIndex).BoundaryEfficacySpending.TestDirection
                            Case 0
                                ' In direction 0 both bounds change side with a sign flip. An
                                ' efficacy upper bound of 2.5 becomes a low bound of -2.5, and a
                                ' futility lower bound of 0.4 becomes a high bound of -0.4.
                                ' Direction 1 stores both unchanged. Design 4 does not consult
                                ' boundaryMode here.
                                looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                ' Both bounds are read from the Del(1) of efficacyLooks. The
                                ' futility cumulative spending comes from futilityLooks, the array
                                ' ComputeSpendingTables received as its futility argument.
                                looks(lookIndex).BoundaryFutilityEfficacySpending.HighBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                                ' In direction 0 the nominal level is the tail value at the bound.
                                ' In direction 1 it is the key 0 constant minus that tail value.
                                looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage))
                                ' For example, a futility high bound of -0.4 gives a nominal level
                                ' of about 0.345, and an efficacy low bound of -1.96 gives about
                                ' 0.025.
                                looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryFutilityEfficacySpending.HighBoundZ(stage))
                            Case 1
                                looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                                looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage))
                                looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ(stage))
                        End Select
                    Next
                Next

            Case 5
                Dim efficacyLooks(stageCount + 1) As BoundaryCalculator.LookType
                Dim futilityLooks(stageCount + 1) As BoundaryCalculator.LookType
                ' Design 5 is the direction-0 two-sided design, so both copies divide their rate
                ' by the key 8 constant.
                PrepareEfficacyLooks(stageCount + 1, ConstantTable2.ConstantKeyValue(8), looks, efficacyLooks)
                PrepareFutilityEfficacyLooks(stageCount + 1, ConstantTable2.ConstantKeyValue(8), looks, futilityLooks)
                ReDim overlapCounts(looks(0).NumStages)
                For index = 0 To looks(0).NumStages
                    overlapCounts(index) = 0
                Next
                ' KeepOverlapped 0 starts an overlap search. For each interim stage in order, a
                ' futility lower bound below the key 5 constant adds one to overlapCounts and
                ' recomputes the whole table. The search stops at the first stage that fails the
                ' test. The final stage is never tested, so there are at most NumStages - 1 extra
                ' recomputations.
                If futilityLooks(0).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    BoundaryCalculator.ComputeSpendingTables(1, efficacyLooks, futilityLooks, overlapCounts, panel)
                    For lookIndex = 0 To lastLook
                        For index = 1 To looks(0).NumStages - 1
                            ' The test is written as Not (... < ...), so a NaN bound stops the
                            ' search just as a bound at or above the key 5 constant does.
                            If Not (efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(index) < ConstantTable2.ConstantKeyValue(5)) Then
                                Exit For
                            End If
                            ' The counter is indexed by lookIndex, not by stage. With lastLook 0
                            ' only overlapCounts(0) grows, and ComputeSpendingTables receives the
                            ' running total.
                            overlapCounts(lookIndex) += 1
                            BoundaryCalculator.ComputeSpendingTables(1, efficacyLooks, futilityLooks, overlapCounts, panel)
                        Next
                    Next
                Else
                    ' With KeepOverlapped nonzero, one computation runs with every overlap count
                    ' left at zero.
                    BoundaryCalculator.ComputeSpendingTables(1, efficacyLooks, futilityLooks, overlapCounts, panel)
                End If
                For copyIndex = 0 To stageCount + 1
                    looks(copyIndex) = CType(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    ' Sides goes back to the key 8 constant. Direction 0 received that value at
                    ' the Sides step, and the Prepare calls replaced it with the key 0 constant on
                    ' the copies.
                    looks(copyIndex).Sides = ConstantTable2.ConstantKeyValue(8)
                Next
                For lookIndex = 0 To lastLook
                    For stage = 1 To looks(lookIndex).NumStages
                        ' Design 5 has no direction branch. Efficacy is always stored as a high
                        ' bound and futility as a low bound.
                        looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                        looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                        ' In this symmetric two-sided design the harm bounds are the negated
                        ' efficacy bounds. No separate harm computation is made.
                        looks(lookIndex).BoundaryHarmSpending.LowBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                        looks(lookIndex).BoundaryFutilityHarmSpending.HighBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                        ' Cumulative totals are computed from the working copies into looks with
                        ' ComputeTotalSpentCumulativeAt, rather than copied one side at a time as
                        ' in designs 4 and 6.
                        BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                        BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                        looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = efficacyLooks(lookIndex).Del(1).AlphaNom(stage)
                        ' The futility nominal level uses the complement of the tail value at the
                        ' signed lower bound.
                        looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage))
                    Next
                Next

            Case 6
                Dim efficacyLooks(stageCount + 1) As BoundaryCalculator.LookType
                Dim futilityLooks(stageCount + 1) As BoundaryCalculator.LookType
                Dim harmLooks(stageCount + 1) As BoundaryCalculator.LookType
                Dim futilityHarmLooks(stageCount + 1) As BoundaryCalculator.LookType
                ' All four working arrays divide their rate by the key 8 constant. The two
                ' futility copies start from TestBeta, and the efficacy and harm copies start from
                ' TestAlpha.
                PrepareEfficacyLooks(stageCount + 1, ConstantTable2.ConstantKeyValue(8), looks, efficacyLooks)
                PrepareFutilityEfficacyLooks(stageCount + 1, ConstantTable2.ConstantKeyValue(8), looks, futilityLooks)
                PrepareHarmLooks(stageCount + 1, ConstantTable2.ConstantKeyValue(8), looks, harmLooks)
                PrepareFutilityHarmLooks(stageCount + 1, ConstantTable2.ConstantKeyValue(8), looks, futilityHarmLooks)
                ReDim overlapCounts(looks(0).NumStages)
                For index = 0 To looks(0).NumStages
                    overlapCounts(index) = 0
                Next
                ' Both the efficacy pair and the harm pair are recomputed on every increment and
                ' share one overlapCounts array, so the two sides always use the same overlap
                ' count. A stage counts as overlapping only when neither lower bound is at
                ' ±infinityValue.
                If futilityLooks(0).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    BoundaryCalculator.ComputeSpendingTables(1, efficacyLooks, futilityLooks, overlapCounts, panel)
                    ' In every call of this case, the first argument is 1 for the efficacy pair
                    ' and 2 for the harm pair.
                    BoundaryCalculator.ComputeSpendingTables(2, harmLooks, futilityHarmLooks, overlapCounts, panel)
                    For lookIndex = 0 To lastLook
                        For index = 1 To looks(0).NumStages - 1
                            ' A TestDirection other than 0 or 1 matches neither case. The loop
                            ' then visits every interim stage without recomputing or exiting, and
                            ' overlapCounts stays zero.
                            Select Case looks(lookIndex).BoundaryEfficacySpending.TestDirection
                                Case 0
                                    ' In direction 0 overlap means the negated efficacy lower
                                    ' bound lies above the harm lower bound. In direction 1 it
                                    ' means the efficacy lower bound lies below the negated harm
                                    ' lower bound.
                                    If (Math.Abs(efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(index)) = infinityValue) = False And (Math.Abs(harmLooks(lookIndex).Del(1).EffectiveBoundLow(index)) = infinityValue) = False And -efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(index) > harmLooks(lookIndex).Del(1).EffectiveBoundLow(index) Then
                                        overlapCounts(lookIndex) += 1
                                        BoundaryCalculator.ComputeSpendingTables(1, efficacyLooks, futilityLooks, overlapCounts, panel)
                                        BoundaryCalculator.ComputeSpendingTables(2, harmLooks, futilityHarmLooks, overlapCounts, panel)
                                    Else
                                        Exit For
                                    End If
                                Case 1
                                    ' For example, an efficacy lower bound of -1.0 and a harm
                                    ' lower bound of 0.5 also overlap in this direction, because
                                    ' -1.0 < -0.5.
                                    If (Math.Abs(efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(index)) = infinityValue) = False And (Math.Abs(harmLooks(lookIndex).Del(1).EffectiveBoundLow(index)) = infinityValue) = False And efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(index) < -harmLooks(lookIndex).Del(1).EffectiveBoundLow(index) Then
                                        overlapCounts(lookIndex) += 1
                                        BoundaryCalculator.ComputeSpendingTables(1, efficacyLooks, futilityLooks, overlapCounts, panel)
                                        BoundaryCalculator.ComputeSpendingTables(2, harmLooks, futilityHarmLooks, overlapCounts, panel)
                                    Else
                                        Exit For
                                    End If
                            End Select
                        Next
                    Next
                Else
                    BoundaryCalculator.ComputeSpendingTables(1, efficacyLooks, futilityLooks, overlapCounts, panel)
                    BoundaryCalculator.ComputeSpendingTables(2, harmLooks, futilityHarmLooks, overlapCounts, panel)
                End If
                For copyIndex = 0 To stageCount + 1
                    looks(copyIndex) = CType(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    ' Design 6 restores Sides to the key 0 constant, matching the direction 1 or 2
                    ' it read from field 1649.
                    looks(copyIndex).Sides = ConstantTable2.ConstantKeyValue(0)
                Next
                For lookIndex = 0 To lastLook
                    For stage = 1 To looks(lookIndex).NumStages
                        Select Case looks(lookIndex).BoundaryEfficacySpending.TestDirection
                            Case 0
                                ' Direction 0 stores efficacy as a negated low bound and
                                ' futility-for-efficacy as a negated high bound. The harm pair
                                ' keeps its signs, as a harm high bound and a futility-harm low
                                ' bound. Direction 1 mirrors this and negates the harm pair
                                ' instead.
                                looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                looks(lookIndex).BoundaryFutilityEfficacySpending.HighBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                                looks(lookIndex).BoundaryHarmSpending.HighBoundZ(stage) = harmLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                looks(lookIndex).BoundaryFutilityHarmSpending.LowBoundZ(stage) = harmLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                                ' Each function's cumulative spending comes from the efficacy slot
                                ' of its own working copy, because each Prepare routine moved that
                                ' function into the slot.
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, harmLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryHarmSpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futilityHarmLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityHarmSpending)
                                ' Two totals are formed: harm spending is added into efficacy, and
                                ' futility-harm spending is added into futility-for-efficacy.
                                BoundaryCalculator.SumSpending(stage, looks(lookIndex).BoundaryHarmSpending, looks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.SumSpending(stage, looks(lookIndex).BoundaryFutilityEfficacySpending, looks(lookIndex).BoundaryFutilityHarmSpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                                ' The efficacy and futility-for-efficacy levels use the lower tail
                                ' at their negated bounds. The harm pair uses the key 0 constant
                                ' minus the tail at its own bounds.
                                looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage))
                                looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryFutilityEfficacySpending.HighBoundZ(stage))
                                looks(lookIndex).BoundaryHarmSpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryHarmSpending.HighBoundZ(stage))
                                looks(lookIndex).BoundaryFutilityHarmSpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryFutilityHarmSpending.LowBoundZ(stage))
                            Case 1
                                looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                                looks(lookIndex).BoundaryHarmSpending.LowBoundZ(stage) = -harmLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                looks(lookIndex).BoundaryFutilityHarmSpending.HighBoundZ(stage) = -harmLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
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

            ' Designs 7 to 9 match 4 to 6 in shape but compute with ComputeLookBoundaries instead
            ' of ComputeSpendingTables.
            Case 7
                Dim efficacyLooks(stageCount + 1) As BoundaryCalculator.LookType
                Dim futilityLooks(stageCount + 1) As BoundaryCalculator.LookType
                PrepareEfficacyLooks(stageCount + 1, ConstantTable2.ConstantKeyValue(0), looks, efficacyLooks)
                PrepareFutilityEfficacyLooks(stageCount + 1, ConstantTable2.ConstantKeyValue(0), looks, futilityLooks)
                ReDim overlapCounts(looks(0).NumStages)
                For index = 0 To looks(0).NumStages
                    overlapCounts(index) = 0
                Next
                ' Like design 4, design 7 runs one computation with every overlap count at zero,
                ' and it does not check KeepOverlapped.
                BoundaryCalculator.ComputeLookBoundaries(1, efficacyLooks, futilityLooks, overlapCounts, panel)
                For copyIndex = 0 To stageCount + 1
                    looks(copyIndex) = CType(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    ' Sides is restored to the key 0 constant, the value that direction 1 or 2
                    ' from field 670 gave looks(0).
                    looks(copyIndex).Sides = ConstantTable2.ConstantKeyValue(0)
                Next
                For lookIndex = 0 To lastLook
                    For stage = 1 To looks(lookIndex).NumStages
                        Select Case looks(lookIndex).BoundaryEfficacySpending.TestDirection
                            Case 0
                                ' The stored bounds and levels follow design 4. Direction 0
                                ' negates both bounds and uses the lower tail, and direction 1
                                ' keeps the signs and uses the key 0 constant minus the tail.
                                looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                looks(lookIndex).BoundaryFutilityEfficacySpending.HighBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                                looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage))
                                looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryFutilityEfficacySpending.HighBoundZ(stage))
                            Case 1
                                looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                                looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage))
                                looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ(stage))
                        End Select
                    Next
                Next

            Case 8
                Dim efficacyLooks(stageCount + 1) As BoundaryCalculator.LookType
                Dim futilityLooks(stageCount + 1) As BoundaryCalculator.LookType
                PrepareEfficacyLooks(stageCount + 1, ConstantTable2.ConstantKeyValue(8), looks, efficacyLooks)
                PrepareFutilityEfficacyLooks(stageCount + 1, ConstantTable2.ConstantKeyValue(8), looks, futilityLooks)
                ReDim overlapCounts(looks(0).NumStages)
                For index = 0 To looks(0).NumStages
                    overlapCounts(index) = 0
                Next
                If futilityLooks(0).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    BoundaryCalculator.ComputeLookBoundaries(1, efficacyLooks, futilityLooks, overlapCounts, panel)
                    For lookIndex = 0 To lastLook
                        For index = 1 To looks(0).NumStages - 1
                            ' A NaN lower bound also fails this test and ends the search.
                            If Not (efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(index) < ConstantTable2.ConstantKeyValue(5)) Then
                                Exit For
                            End If
                            overlapCounts(lookIndex) += 1
                            BoundaryCalculator.ComputeLookBoundaries(1, efficacyLooks, futilityLooks, overlapCounts, panel)
                        Next
                    Next
                Else
                    BoundaryCalculator.ComputeLookBoundaries(1, efficacyLooks, futilityLooks, overlapCounts, panel)
                End If
                For copyIndex = 0 To stageCount + 1
                    looks(copyIndex) = CType(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    ' Sides goes back to the key 8 constant, since design 8 is the direction-0
                    ' two-sided design.
                    looks(copyIndex).Sides = ConstantTable2.ConstantKeyValue(8)
                Next
                For lookIndex = 0 To lastLook
                    For stage = 1 To looks(lookIndex).NumStages
                        looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                        looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                        ' As in design 5, the harm bounds are the negated efficacy bounds. An
                        ' efficacy upper bound of 2.2 gives a harm lower bound of -2.2.
                        looks(lookIndex).BoundaryHarmSpending.LowBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                        looks(lookIndex).BoundaryFutilityHarmSpending.HighBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                        BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                        BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                        looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = efficacyLooks(lookIndex).Del(1).AlphaNom(stage)
                        looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage))
                    Next
                Next

            Case 9
                Dim efficacyLooks(stageCount + 1) As BoundaryCalculator.LookType
                Dim futilityLooks(stageCount + 1) As BoundaryCalculator.LookType
                Dim harmLooks(stageCount + 1) As BoundaryCalculator.LookType
                Dim futilityHarmLooks(stageCount + 1) As BoundaryCalculator.LookType
                PrepareEfficacyLooks(stageCount + 1, ConstantTable2.ConstantKeyValue(8), looks, efficacyLooks)
                PrepareFutilityEfficacyLooks(stageCount + 1, ConstantTable2.ConstantKeyValue(8), looks, futilityLooks)
                PrepareHarmLooks(stageCount + 1, ConstantTable2.ConstantKeyValue(8), looks, harmLooks)
                PrepareFutilityHarmLooks(stageCount + 1, ConstantTable2.ConstantKeyValue(8), looks, futilityHarmLooks)
                ReDim overlapCounts(looks(0).NumStages)
                For index = 0 To looks(0).NumStages
                    overlapCounts(index) = 0
                Next
                ' Design 9 repeats design 6's overlap search with ComputeLookBoundaries. Each
                ' increment recomputes the efficacy pair with kind 1 and then the harm pair with
                ' kind 2.
                If futilityLooks(0).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    BoundaryCalculator.ComputeLookBoundaries(1, efficacyLooks, futilityLooks, overlapCounts, panel)
                    BoundaryCalculator.ComputeLookBoundaries(2, harmLooks, futilityHarmLooks, overlapCounts, panel)
                    For lookIndex = 0 To lastLook
                        For index = 1 To looks(0).NumStages - 1
                            Select Case looks(lookIndex).BoundaryEfficacySpending.TestDirection
                                Case 0
                                    ' For example, an efficacy lower bound of 0.3 and a harm lower
                                    ' bound of -0.1 do not overlap, because -0.3 is not above
                                    ' -0.1, so the search stops at that stage.
                                    If (Math.Abs(efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(index)) = infinityValue) = False And (Math.Abs(harmLooks(lookIndex).Del(1).EffectiveBoundLow(index)) = infinityValue) = False And -efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(index) > harmLooks(lookIndex).Del(1).EffectiveBoundLow(index) Then
                                        overlapCounts(lookIndex) += 1
                                        BoundaryCalculator.ComputeLookBoundaries(1, efficacyLooks, futilityLooks, overlapCounts, panel)
                                        BoundaryCalculator.ComputeLookBoundaries(2, harmLooks, futilityHarmLooks, overlapCounts, panel)
                                    Else
                                        Exit For
                                    End If
                                Case 1
                                    ' In direction 1, an efficacy lower bound of 0.3 and a harm
                                    ' lower bound of -0.5 overlap, because 0.3 < 0.5.
                                    If (Math.Abs(efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(index)) = infinityValue) = False And (Math.Abs(harmLooks(lookIndex).Del(1).EffectiveBoundLow(index)) = infinityValue) = False And efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(index) < -harmLooks(lookIndex).Del(1).EffectiveBoundLow(index) Then
                                        overlapCounts(lookIndex) += 1
                                        BoundaryCalculator.ComputeLookBoundaries(1, efficacyLooks, futilityLooks, overlapCounts, panel)
                                        BoundaryCalculator.ComputeLookBoundaries(2, harmLooks, futilityHarmLooks, overlapCounts, panel)
                                    Else
                                        Exit For
                                    End If
                            End Select
                        Next
                    Next
                Else
                    BoundaryCalculator.ComputeLookBoundaries(1, efficacyLooks, futilityLooks, overlapCounts, panel)
                    BoundaryCalculator.ComputeLookBoundaries(2, harmLooks, futilityHarmLooks, overlapCounts, panel)
                End If
                For copyIndex = 0 To stageCount + 1
                    looks(copyIndex) = CType(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    ' Sides goes back to the key 0 constant, as in design 6.
                    looks(copyIndex).Sides = ConstantTable2.ConstantKeyValue(0)
                Next
                For lookIndex = 0 To lastLook
                    For stage = 1 To looks(lookIndex).NumStages
                        Select Case looks(lookIndex).BoundaryEfficacySpending.TestDirection
                            Case 0
                                ' Direction 0 negates the efficacy pair and keeps the harm pair's
                                ' signs, and direction 1 does the reverse. The spending copies,
                                ' sums and nominal levels that follow are the same as in design 6.
                                looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                looks(lookIndex).BoundaryFutilityEfficacySpending.HighBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                                looks(lookIndex).BoundaryHarmSpending.HighBoundZ(stage) = harmLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                looks(lookIndex).BoundaryFutilityHarmSpending.LowBoundZ(stage) = harmLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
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
                            Case 1
                                looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                                looks(lookIndex).BoundaryHarmSpending.LowBoundZ(stage) = -harmLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                looks(lookIndex).BoundaryFutilityHarmSpending.HighBoundZ(stage) = -harmLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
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

        ' CalculateBoundaryTable fills rowCount. The first argument, 1, selects the alternative
        ' table, which also gives power.
        rowCount = 0
        ' lookIndex is set to 0 so that both the alternative and the null table work on looks(0).
        ' It stays 0 for both calls.
        lookIndex = 0
        ' The alternative table is built first because its power decides whether the run
        ' continues. rowCount is zeroed just before the call, so the table's count starts from
        ' nothing.
        CalculateBoundaryTable(1, lookIndex, stageCount, looks, rowCount, resultLow, resultHigh, altStat1, altStat2, simulationCount, panel, meanInfo, powerSelector, infinityValue, boundaryMode, meanFormat, boundFormat, probabilityFormat, infoFormat, altTable, rulers, header)
        powerLower = resultLow
        powerUpper = resultHigh
        ' powerSelector 0 reports the lower result and any other value reports the upper.
        If powerSelector = 0 Then
            power = powerLower
        Else
            power = powerUpper
        End If
        ' When solving for a value (solveFor not zero), the run stops here after power is known
        ' unless searchDirection is 1 and power has passed targetValue. In that case the null
        ' table, stored results, plots and reports are skipped. With solveFor zero the run always
        ' continues.
        If solveFor <> 0 AndAlso (searchDirection <> 1 OrElse Not (power > targetValue)) Then
            ' For example, with solveFor 1 and searchDirection 1, a power of 0.85 against a
            ' targetValue of 0.80 continues to the full report. A power of 0.75 exits here, as
            ' does any power when searchDirection is 0.
            Exit Sub
        End If

        ' This call overwrites resultLow and resultHigh with the null results. From here on the
        ' alternative results exist only in powerLower, powerUpper, altStat1 and altStat2, so
        ' WriteDesignReport below receives the null pair for both tables.
        CalculateBoundaryTable(0, lookIndex, stageCount, looks, rowCount, resultLow, resultHigh, nullStat1, nullStat2, simulationCount, panel, meanInfo, powerSelector, infinityValue, boundaryMode, meanFormat, boundFormat, probabilityFormat, infoFormat, nullTable, rulers, header)
        ' alphaLower and alphaUpper return the null results to the caller. achievedAlpha takes one
        ' of them by the same powerSelector rule used for power.
        alphaLower = resultLow
        alphaUpper = resultHigh
        If powerSelector = 0 Then
            achievedAlpha = alphaLower
        Else
            achievedAlpha = alphaUpper
        End If

        ' lookIndex is temporarily NumStagesFinal for StoreDesignResults. The reset to 0 below is
        ' required because every report reads looks(lookIndex).
        lookIndex = looks(0).NumStagesFinal
        ' StoreDesignResults receives n1, n2, power, achievedAlpha and the rowCount left by the
        ' null-table call, together with the formats built at the start.
        StoreDesignResults(resultIndex, resultRow, solveFor, targetValue, n1, n2, power, achievedAlpha, lookIndex, meanInfo.tType, rowCount, looks, testAlpha, boundaryMode, alphaFormat, valueFormat, rulers, panelObjects, header)

        ' The page title is set once here, before the first report writer runs.
        header.PageTitleSettings.Title = StringTable.GetText(890444)
        lookIndex = 0
        ' Reports are written in a fixed order: numeric results, plots, boundary details,
        ' spending, conditional power, stage reports, stage beta reports, and then the alternative
        ' and null design tables.
        If showNumericReport <> 0 Then
            WriteNumericResults(lookIndex, rowCount, stageCount, looks, rulers, infinityValue, boundaryMode, valueFormat, probabilityFormat, boundFormat, meanFormat, coordinateList, header)
        End If

        ' Plot data is built when any one of the three plot flags is set.
        If panelObjects(ConstantTable2.ConstantHashValue(1740)).ValueArray(0) <> 0 Or panelObjects(ConstantTable2.ConstantHashValue(1760)).ValueArray(0) <> 0 Or panelObjects(ConstantTable2.ConstantHashValue(1721)).ValueArray(0) <> 0 Then
            ' plotStages is resized to stageCount before BuildPlotData receives it, which discards
            ' any earlier content.
            ReDim plotStages(stageCount)
            BuildPlotData(lookIndex, sequential, subjects, looks, infinityValue, boundaryMode, panel, panelObjects, plotStages)
        End If

        ' When BuildPlotData was skipped, NumPlots1 keeps whatever value the caller passed in.
        If sequential.NumPlots1 > 0 Then
            ' Ruler slots are 1-based, so index 0 is left unset.
            Dim plotRulers(2) As PassStructures.RulerType
            ' Slot 1 is given count 2 and slot 2 count 7, and the trailing numeric arguments of
            ' both layouts are zero.
            ArgumentPacker.SetRulerLayoutExtended(plotRulers(1), 2, ConstantTable2.ConstantKeyValue(11), ConstantTable2.ConstantKeyValue(50), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), 0, 0, 0, 0, 0, 0, 0)
            ArgumentPacker.SetRulerLayoutExtended(plotRulers(2), 7, ConstantTable2.ConstantKeyValue(142), ConstantTable2.ConstantKeyValue(68), ConstantTable2.ConstantKeyValue(143), ConstantTable2.ConstantKeyValue(144), ConstantTable2.ConstantKeyValue(132), ConstantTable2.ConstantKeyValue(145), ConstantTable2.ConstantKeyValue(146), 0, 0, 0, 0, 0, 0, 0)
            ' PictureSizeFlag and FirstSectionTitle are set only when plots exist. Without plots,
            ' the header keeps the values the caller passed in.
            header.PictureSizeFlag = 9
            header.FirstSectionTitle = 1
            ' Resizing discards any plot names from an earlier run.
            ReDim plotNames(ConstantTable2.ConstantHashValue(76) - 1)
            ' InsertSectionPlots receives the number of plots and the WmfName1 of sequential,
            ' together with the ByRef plotCount, plotNames, sectionList and header.
            ArgumentPacker.InsertSectionPlots(sequential.NumPlots1, StringTable.GetText(890509), 2, ConstantTable2.ConstantHashValue(1358), 1, sequential.WmfName1, plotCount, plotNames, plotRulers, sectionList, header)
        End If

        ' lookIndex is 0 again for every report writer. Each writer receives the rowCount left by
        ' the tables and the working stageCount.
        If showDetailReport <> 0 Then
            WriteBoundaryDetails(lookIndex, rowCount, stageCount, boundaryMode, looks, rulers, infinityValue, valueFormat, probabilityFormat, boundFormat, meanFormat, sampleFormat, powerFormat, coordinateList, header)
        End If
        If showSpendingReport <> 0 Then
            WriteSpendingDetails(lookIndex, rowCount, stageCount, boundaryMode, looks, rulers, infinityValue, valueFormat, probabilityFormat, boundFormat, meanFormat, coordinateList, header)
        End If
        If showConditionalReport <> 0 Then
            WriteConditionalPower(lookIndex, rowCount, stageCount, looks, rulers, infinityValue, valueFormat, probabilityFormat, boundFormat, meanFormat, coordinateList, testAlpha, alphaFormat, infoFormat, deltaFormat, conditionalFormat, header)
        End If
        If showStageReport <> 0 Then
            ' The stage reports receive testAlpha and the stage beta reports receive testBeta.
            ' Both writers choose how many reports to write from the design and boundaryMode.
            WriteStageReports(lookIndex, stageCount, looks, rowCount, boundaryMode, testAlpha, alphaFormat, valueFormat, meanFormat, powerFormat, stageFormat, coordinateList, rulers, header)
        End If
        If showStageBetaReport <> 0 Then
            WriteStageBetaReports(lookIndex, stageCount, looks, rowCount, boundaryMode, testBeta, alphaFormat, valueFormat, meanFormat, powerFormat, stageFormat, coordinateList, rulers, header)
        End If

        ' The alternative table is written first and then the null table. Both receive the same
        ' resultLow and resultHigh.
        WriteDesignReport(1, lookIndex, stageCount, looks, rowCount, resultLow, resultHigh, altStat1, altStat2, simulationCount, randomSeed, useRandomSeed, panel, meanInfo, powerSelector, infinityValue, meanFormat, boundFormat, probabilityFormat, infoFormat, altTable, rulers, header)
        ' This second call again resets rowCount through its reportCount slot and counts it back
        ' up, one per row, to stageCount.
        WriteDesignReport(0, lookIndex, stageCount, looks, rowCount, resultLow, resultHigh, nullStat1, nullStat2, simulationCount, randomSeed, useRandomSeed, panel, meanInfo, powerSelector, infinityValue, meanFormat, boundFormat, probabilityFormat, infoFormat, nullTable, rulers, header)
    End Sub

    ''' <summary>
    ''' This reads one input column. Rows 1 to 7 hold mean1, mean2, sigma, alpha, beta, stages and
    ''' margin. sigma2 always equals sigma1, and both flags are always cleared.
    ''' </summary>
    Private Sub ReadDesignRow(ByRef resultFlag As Integer, ByRef errorFlag As Integer, ByRef column As Integer, ByRef lowBound As Double, ByRef highBound As Double,
                              ByRef mean1 As Double, ByRef mean2 As Double, ByRef margin As Double, ByRef sigma1 As Double, ByRef sigma2 As Double,
                              ByRef alpha As Double, ByRef beta As Double, ByRef stages As Double, ByRef stagesCopy As Double,
                              ByRef values As Double(,), ByRef power As Double, ByRef inputs As PassStructures.EquivalenceInputSet)
        resultFlag = 0
        errorFlag = 0
        ' Row 0 of values is never read. Row indices 1 to 7 each map to one input of the selected
        ' column.
        mean1 = values(1, column)
        mean2 = values(2, column)
        sigma1 = values(3, column)
        sigma2 = sigma1
        alpha = values(4, column)
        beta = values(5, column)
        ' The stage count is rounded half away from zero and then raised to at least the key 0
        ' constant.
        stages = NumericHelpers.RoundHalfAway(values(6, column))
        ' For example, 2.5 rounds to 3 and -2.5 to -3. A result below the key 0 constant is then
        ' raised to that constant.
        If stages < ConstantTable2.ConstantKeyValue(0) Then
            stages = ConstantTable2.ConstantKeyValue(0)
        End If
        stagesCopy = stages
        ' The margin is stored as an absolute value, so a negative entry gives the same design as
        ' a positive one.
        margin = Math.Abs(values(7, column))
        ' power is derived as the key 0 constant minus beta rather than read from the column.
        power = ConstantTable2.ConstantKeyValue(0) - beta
        ' Both bounds start at the key 9 constant, the same value ClampBound and FormatStageValue
        ' treat as a sentinel.
        lowBound = ConstantTable2.ConstantKeyValue(9)
        highBound = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' This copies the overall sigmas at index 0 into every stage slot of both the cumulative and
    ''' the per-stage arrays. All four arrays must already hold at least NumStages + 1 elements.
    ''' </summary>
    Private Sub CopyStageSigmas(ByRef look As BoundaryCalculator.LookType)
        Dim lastStage, stage, lastStage2, stage2 As Integer
        Dim stageCount As Integer = look.NumStages

        lastStage = stageCount
        stage = 1
        ' The loop variable stage is first set to 1 and then used as its own start value, so the
        ' loop covers stages 1 to NumStages. With NumStages 3, Sig1K(1) to Sig1K(3) all receive
        ' Sig1K(0).
        For stage = stage To lastStage
            look.Sig1K(stage) = look.Sig1K(0)
            look.Sig2K(stage) = look.Sig2K(0)
        Next
        lastStage2 = stageCount
        For stage2 = 1 To lastStage2
            ' The per-stage arrays are filled from Sig1K(0) and Sig2K(0). Sig1Stg(0), Sig2Stg(0)
            ' and the four In arrays are left as they were.
            look.Sig1Stg(stage2) = look.Sig1K(0)
            look.Sig2Stg(stage2) = look.Sig2K(0)
        Next
    End Sub

    ''' <summary>
    ''' Per-stage sample sizes are the total scaled by the cumulative proportion. For example, a
    ''' total of 100 at proportion 0.5 gives 50.
    ''' </summary>
    Private Sub ComputeInformation(ByRef look As BoundaryCalculator.LookType, ByRef testType As Integer)
        Dim lastStage, stage As Integer

        ' These ReDims replace any earlier InfoVal, InfoMaxVal and DfValues with zeroed arrays
        ' sized NumStages. Index 0 of InfoVal and DfValues therefore stays zero.
        ReDim look.InfoVal(look.NumStages)
        ReDim look.InfoMaxVal(look.NumStages)
        ReDim look.DfValues(look.NumStages)
        lastStage = look.NumStages
        stage = 1
        For stage = stage To lastStage
            ' The loop includes the last stage, so Sample1Size(NumStages) is rewritten as the
            ' total times InfoPropsAct(NumStages). With 4 equally spaced stages and a total of
            ' 100, stage 1 gets 25.
            look.Sample1Size(stage) = look.Sample1Size(0) * look.InfoPropsAct(stage)
            look.Sample2Size(stage) = look.Sample2Size(0) * look.InfoPropsAct(stage)
            ' The maximum information uses the total sample size at index 0, not the stage size.
            look.InfoMaxVal(stage) = ComputeInformationValue(look.Sig1K(stage), look.Sample1Size(0))
            ' InfoVal is the stage's share of the maximum. A proportion of 0.25 with an InfoMaxVal
            ' of 2 gives 0.5.
            look.InfoVal(stage) = look.InfoPropsAct(stage) * look.InfoMaxVal(stage)
            ' Degrees of freedom come from the first group's stage size only.
            look.DfValues(stage) = look.Sample1Size(stage) - ConstantTable2.ConstantKeyValue(0)
        Next
        ' Index 0 takes the final-stage maximum so callers can read the overall value there.
        look.InfoMaxVal(0) = look.InfoMaxVal(look.NumStages)
    End Sub

    ''' <summary>
    ''' This clones each element from 0 through lastIndex. target must already be sized to at least
    ''' lastIndex + 1.
    ''' </summary>
    Private Sub CopyLooks(ByVal lastIndex As Integer, ByVal divisor As Double, ByRef source As BoundaryCalculator.LookType(), ByRef target As BoundaryCalculator.LookType())
        ' The loop bound is inclusive, so the argument stageCount + 1 that RunDesign passes needs
        ' arrays of stageCount + 2 elements, which the working-array declarations provide.
        For index As Integer = 0 To lastIndex
            target(index) = CType(source(index).Clone(), BoundaryCalculator.LookType)
        Next
    End Sub

    ''' <summary>
    ''' Designs pass the key 8 constant as divisor to split alpha across two sides and the key 0
    ''' constant otherwise. Every working copy becomes one-sided with direction 2, so the boundary
    ''' routines always solve the same orientation.
    ''' </summary>
    Private Sub PrepareEfficacyLooks(ByVal lastIndex As Integer, ByVal divisor As Double, ByRef source As BoundaryCalculator.LookType(), ByRef target As BoundaryCalculator.LookType())
        For index As Integer = 0 To lastIndex
            target(index) = CType(source(index).Clone(), BoundaryCalculator.LookType)
            ' Sides is set to the key 0 constant on every copy, whatever the source held, so even
            ' the two-sided designs hand one-sided copies to the boundary routines.
            target(index).Sides = ConstantTable2.ConstantKeyValue(0)
            target(index).TestAlpha = target(index).TestAlpha / divisor
            target(index).AlternativeHypo = 2
        Next
    End Sub

    ''' <summary>
    ''' This moves the harm spending function into the efficacy slot, because the boundary routines
    ''' read only that slot.
    ''' </summary>
    Private Sub PrepareHarmLooks(ByVal lastIndex As Integer, ByVal divisor As Double, ByRef source As BoundaryCalculator.LookType(), ByRef target As BoundaryCalculator.LookType())
        For index As Integer = 0 To lastIndex
            target(index) = CType(source(index).Clone(), BoundaryCalculator.LookType)
            target(index).Sides = ConstantTable2.ConstantKeyValue(0)
            target(index).TestAlpha = target(index).TestAlpha / divisor
            target(index).AlternativeHypo = 2
            ' Only the efficacy slot is replaced. The harm slot on the copy still holds the harm
            ' function, and RunDesign later reads the harm run's results from the efficacy slot.
            target(index).BoundaryEfficacySpending = CType(target(index).BoundaryHarmSpending.Clone(), BoundaryCalculator.SpendingFnType)
        Next
    End Sub

    ''' <summary>
    ''' Futility copies use TestBeta, not TestAlpha, as the error rate passed to the boundary
    ''' routines.
    ''' </summary>
    Private Sub PrepareFutilityEfficacyLooks(ByVal lastIndex As Integer, ByVal divisor As Double, ByRef source As BoundaryCalculator.LookType(), ByRef target As BoundaryCalculator.LookType())
        For index As Integer = 0 To lastIndex
            target(index) = CType(source(index).Clone(), BoundaryCalculator.LookType)
            target(index).Sides = ConstantTable2.ConstantKeyValue(0)
            ' TestAlpha on the copy becomes TestBeta divided by the divisor, and TestBeta itself
            ' is left as it was.
            target(index).TestAlpha = target(index).TestBeta / divisor
            target(index).AlternativeHypo = 2
            target(index).BoundaryEfficacySpending = CType(target(index).BoundaryFutilityEfficacySpending.Clone(), BoundaryCalculator.SpendingFnType)
        Next
    End Sub

    ''' <summary>
    ''' Builds the futility-for-harm working copies used by designs 6 and 9. Like the
    ''' futility-for-efficacy copies, it puts TestBeta divided by the divisor into TestAlpha, but
    ''' the function it moves into the efficacy slot is BoundaryFutilityHarmSpending.
    ''' </summary>
    Private Sub PrepareFutilityHarmLooks(ByVal lastIndex As Integer, ByVal divisor As Double, ByRef source As BoundaryCalculator.LookType(), ByRef target As BoundaryCalculator.LookType())
        For index As Integer = 0 To lastIndex
            target(index) = CType(source(index).Clone(), BoundaryCalculator.LookType)
            target(index).Sides = ConstantTable2.ConstantKeyValue(0)
            target(index).TestAlpha = target(index).TestBeta / divisor
            target(index).AlternativeHypo = 2
            target(index).BoundaryEfficacySpending = CType(target(index).BoundaryFutilityHarmSpending.Clone(), BoundaryCalculator.SpendingFnType)
        Next
    End Sub

    ''' <summary>
    ''' The variance term is sigma squared over n. For example, sigma 10 and n 50 give 100 / 50 = 2.
    ''' A result above the key 5 constant is replaced by the key 0 constant divided by it.
    ''' </summary>
    Private Function ComputeInformationValue(ByVal sigma As Double, ByVal sampleSize As Double) As Double
        ' The division is Double arithmetic, so a sampleSize of 0 gives an infinite or NaN value
        ' instead of an exception. A NaN result fails the comparison below and is returned as it
        ' is.
        Dim value As Double = sigma * sigma / sampleSize
        If value > ConstantTable2.ConstantKeyValue(5) Then
            value = ConstantTable2.ConstantKeyValue(0) / value
        End If
        Return value
    End Function

    ''' <summary>
    ''' The sentinel and ±maxBound pass through unchanged. These are exact equality tests, so only
    ''' exact sentinel values skip conversion. Mode 1 returns the raw bound, and other modes convert
    ''' it through the tail value.
    ''' </summary>
    Public Function ClampBound(ByVal bound As Double, ByVal limitValue As Double, ByVal maxBound As Double, ByVal mode As Integer) As Double
        Dim result As Double

        ' The sentinel test comes first, so a sentinel bound is returned unchanged even in mode 1.
        If bound = ConstantTable2.ConstantKeyValue(9) Then
            result = ConstantTable2.ConstantKeyValue(9)
        ElseIf bound = -maxBound Then
            result = -maxBound
        ElseIf bound = maxBound Then
            result = maxBound
        ElseIf mode = 1 Then
            result = bound
        Else
            ' For example, a bound of -1.96 has a tail value of about 0.025, which is then passed
            ' with limitValue to the quantile routine.
            Dim tail As Double = ApproximationMath.StandardNormalCdf(bound)
            result = ApproximationMath.StudentTQuantileCappedNormalFallback(tail, limitValue)
        End If
        Return result
    End Function

    ''' <summary>
    ''' For designs 3, 6 and 9 with boundaryMode 0, three reports are written (modes 1, 2, 3). Other
    ''' boundary modes write only mode 1, and every other design writes mode 0.
    ''' </summary>
    Private Sub WriteStageReports(ByRef lookIndex As Integer, ByRef stageCount As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rowCount As Integer,
                                  ByRef boundaryMode As Integer, ByRef alpha As Double, ByRef alphaFormat As String, ByRef valueFormat As String,
                                  ByRef meanFormat As String, ByRef powerFormat As String, ByRef stageFormat As String,
                                  ByRef coordinateList As Object(), ByRef rulers As PassStructures.RulerType(), ByRef header As PassStructures.HeType)
        Dim reportMode As Integer

        ' A design outside 1 to 9 matches no case and writes no stage report. Designs 3, 6 and 9
        ' are the designs set up with harm spending, and only they can write modes 1 to 3.
        Select Case looks(0).GSDesign
            Case 1
                reportMode = 0
                WriteStageReport(reportMode, lookIndex, stageCount, looks, rowCount, boundaryMode, alpha, alphaFormat, valueFormat, meanFormat, powerFormat, stageFormat, coordinateList, rulers, header)
            Case 2
                reportMode = 0
                WriteStageReport(reportMode, lookIndex, stageCount, looks, rowCount, boundaryMode, alpha, alphaFormat, valueFormat, meanFormat, powerFormat, stageFormat, coordinateList, rulers, header)
            Case 3
                ' Under boundaryMode 0, modes 1, 2 and 3 are written in that order as separate
                ' calls whose arguments differ only in the mode.
                If boundaryMode = 0 Then
                    reportMode = 1
                    WriteStageReport(reportMode, lookIndex, stageCount, looks, rowCount, boundaryMode, alpha, alphaFormat, valueFormat, meanFormat, powerFormat, stageFormat, coordinateList, rulers, header)
                    reportMode = 2
                    WriteStageReport(reportMode, lookIndex, stageCount, looks, rowCount, boundaryMode, alpha, alphaFormat, valueFormat, meanFormat, powerFormat, stageFormat, coordinateList, rulers, header)
                    reportMode = 3
                    WriteStageReport(reportMode, lookIndex, stageCount, looks, rowCount, boundaryMode, alpha, alphaFormat, valueFormat, meanFormat, powerFormat, stageFormat, coordinateList, rulers, header)
                Else
                    reportMode = 1
                    WriteStageReport(reportMode, lookIndex, stageCount, looks, rowCount, boundaryMode, alpha, alphaFormat, valueFormat, meanFormat, powerFormat, stageFormat, coordinateList, rulers, header)
                End If
            Case 4
                reportMode = 0
                WriteStageReport(reportMode, lookIndex, stageCount, looks, rowCount, boundaryMode, alpha, alphaFormat, valueFormat, meanFormat, powerFormat, stageFormat, coordinateList, rulers, header)
            Case 5
                reportMode = 0
                WriteStageReport(reportMode, lookIndex, stageCount, looks, rowCount, boundaryMode, alpha, alphaFormat, valueFormat, meanFormat, powerFormat, stageFormat, coordinateList, rulers, header)
            Case 6
                If boundaryMode = 0 Then
                    reportMode = 1
                    WriteStageReport(reportMode, lookIndex, stageCount, looks, rowCount, boundaryMode, alpha, alphaFormat, valueFormat, meanFormat, powerFormat, stageFormat, coordinateList, rulers, header)
                    reportMode = 2
                    WriteStageReport(reportMode, lookIndex, stageCount, looks, rowCount, boundaryMode, alpha, alphaFormat, valueFormat, meanFormat, powerFormat, stageFormat, coordinateList, rulers, header)
                    reportMode = 3
                    WriteStageReport(reportMode, lookIndex, stageCount, looks, rowCount, boundaryMode, alpha, alphaFormat, valueFormat, meanFormat, powerFormat, stageFormat, coordinateList, rulers, header)
                Else
                    reportMode = 1
                    WriteStageReport(reportMode, lookIndex, stageCount, looks, rowCount, boundaryMode, alpha, alphaFormat, valueFormat, meanFormat, powerFormat, stageFormat, coordinateList, rulers, header)
                End If
            Case 7
                reportMode = 0
                WriteStageReport(reportMode, lookIndex, stageCount, looks, rowCount, boundaryMode, alpha, alphaFormat, valueFormat, meanFormat, powerFormat, stageFormat, coordinateList, rulers, header)
            Case 8
                reportMode = 0
                WriteStageReport(reportMode, lookIndex, stageCount, looks, rowCount, boundaryMode, alpha, alphaFormat, valueFormat, meanFormat, powerFormat, stageFormat, coordinateList, rulers, header)
            Case 9
                If boundaryMode = 0 Then
                    reportMode = 1
                    WriteStageReport(reportMode, lookIndex, stageCount, looks, rowCount, boundaryMode, alpha, alphaFormat, valueFormat, meanFormat, powerFormat, stageFormat, coordinateList, rulers, header)
                    reportMode = 2
                    WriteStageReport(reportMode, lookIndex, stageCount, looks, rowCount, boundaryMode, alpha, alphaFormat, valueFormat, meanFormat, powerFormat, stageFormat, coordinateList, rulers, header)
                    reportMode = 3
                    WriteStageReport(reportMode, lookIndex, stageCount, looks, rowCount, boundaryMode, alpha, alphaFormat, valueFormat, meanFormat, powerFormat, stageFormat, coordinateList, rulers, header)
                Else
                    reportMode = 1
                    WriteStageReport(reportMode, lookIndex, stageCount, looks, rowCount, boundaryMode, alpha, alphaFormat, valueFormat, meanFormat, powerFormat, stageFormat, coordinateList, rulers, header)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' This follows WriteStageReports, except that designs 3, 6 and 9 with boundaryMode 0 write
    ''' only modes 1 and 2.
    ''' </summary>
    Private Sub WriteStageBetaReports(ByRef lookIndex As Integer, ByRef stageCount As Integer, ByRef looks As BoundaryCalculator.LookType(), ByRef rowCount As Integer,
                                      ByRef boundaryMode As Integer, ByRef beta As Double, ByRef alphaFormat As String, ByRef valueFormat As String,
                                      ByRef meanFormat As String, ByRef powerFormat As String, ByRef stageFormat As String,
                                      ByRef coordinateList As Object(), ByRef rulers As PassStructures.RulerType(), ByRef header As PassStructures.HeType)
        Dim reportMode As Integer

        ' A design outside 1 to 9 writes nothing. The beta argument is the caller's testBeta,
        ' passed through unchanged to each report.
        Select Case looks(0).GSDesign
            Case 1
                reportMode = 0
                WriteStageBetaReport(reportMode, lookIndex, stageCount, looks, rowCount, boundaryMode, beta, alphaFormat, valueFormat, meanFormat, powerFormat, stageFormat, coordinateList, rulers, header)
            Case 2
                reportMode = 0
                WriteStageBetaReport(reportMode, lookIndex, stageCount, looks, rowCount, boundaryMode, beta, alphaFormat, valueFormat, meanFormat, powerFormat, stageFormat, coordinateList, rulers, header)
            Case 3
                ' Under boundaryMode 0 the sequence is mode 1 and then mode 2. Any other
                ' boundaryMode writes mode 1 only.
                If boundaryMode = 0 Then
                    reportMode = 1
                    WriteStageBetaReport(reportMode, lookIndex, stageCount, looks, rowCount, boundaryMode, beta, alphaFormat, valueFormat, meanFormat, powerFormat, stageFormat, coordinateList, rulers, header)
                    reportMode = 2
                    WriteStageBetaReport(reportMode, lookIndex, stageCount, looks, rowCount, boundaryMode, beta, alphaFormat, valueFormat, meanFormat, powerFormat, stageFormat, coordinateList, rulers, header)
                Else
                    reportMode = 1
                    WriteStageBetaReport(reportMode, lookIndex, stageCount, looks, rowCount, boundaryMode, beta, alphaFormat, valueFormat, meanFormat, powerFormat, stageFormat, coordinateList, rulers, header)
                End If
            Case 4
                reportMode = 0
                WriteStageBetaReport(reportMode, lookIndex, stageCount, looks, rowCount, boundaryMode, beta, alphaFormat, valueFormat, meanFormat, powerFormat, stageFormat, coordinateList, rulers, header)
            Case 5
                reportMode = 0
                WriteStageBetaReport(reportMode, lookIndex, stageCount, looks, rowCount, boundaryMode, beta, alphaFormat, valueFormat, meanFormat, powerFormat, stageFormat, coordinateList, rulers, header)
            Case 6
                If boundaryMode = 0 Then
                    reportMode = 1
                    WriteStageBetaReport(reportMode, lookIndex, stageCount, looks, rowCount, boundaryMode, beta, alphaFormat, valueFormat, meanFormat, powerFormat, stageFormat, coordinateList, rulers, header)
                    reportMode = 2
                    WriteStageBetaReport(reportMode, lookIndex, stageCount, looks, rowCount, boundaryMode, beta, alphaFormat, valueFormat, meanFormat, powerFormat, stageFormat, coordinateList, rulers, header)
                Else
                    reportMode = 1
                    WriteStageBetaReport(reportMode, lookIndex, stageCount, looks, rowCount, boundaryMode, beta, alphaFormat, valueFormat, meanFormat, powerFormat, stageFormat, coordinateList, rulers, header)
                End If
            Case 7
                reportMode = 0
                WriteStageBetaReport(reportMode, lookIndex, stageCount, looks, rowCount, boundaryMode, beta, alphaFormat, valueFormat, meanFormat, powerFormat, stageFormat, coordinateList, rulers, header)
            Case 8
                reportMode = 0
                WriteStageBetaReport(reportMode, lookIndex, stageCount, looks, rowCount, boundaryMode, beta, alphaFormat, valueFormat, meanFormat, powerFormat, stageFormat, coordinateList, rulers, header)
            Case 9
                If boundaryMode = 0 Then
                    reportMode = 1
                    WriteStageBetaReport(reportMode, lookIndex, stageCount, looks, rowCount, boundaryMode, beta, alphaFormat, valueFormat, meanFormat, powerFormat, stageFormat, coordinateList, rulers, header)
                    reportMode = 2
                    WriteStageBetaReport(reportMode, lookIndex, stageCount, looks, rowCount, boundaryMode, beta, alphaFormat, valueFormat, meanFormat, powerFormat, stageFormat, coordinateList, rulers, header)
                Else
                    reportMode = 1
                    WriteStageBetaReport(reportMode, lookIndex, stageCount, looks, rowCount, boundaryMode, beta, alphaFormat, valueFormat, meanFormat, powerFormat, stageFormat, coordinateList, rulers, header)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The caller passes stageCount in the rowCount slot and its own rowCount in the reportCount
    ''' slot. The loop therefore runs over stageCount table rows. The caller's rowCount is reset to
    ''' zero and counted back up to the number of rows written.
    ''' </summary>
    Private Sub WriteDesignReport(ByRef tableKind As Integer, ByRef lookIndex As Integer, ByRef rowCount As Integer, ByRef looks As BoundaryCalculator.LookType(),
                                  ByRef reportCount As Integer, ByRef value1 As Double, ByRef value2 As Double, ByRef value3 As Double, ByRef value4 As Double,
                                  ByRef simulationCount As Integer, ByRef randomSeed As Double, ByRef useRandomSeed As Boolean, ByRef panel As PASS_2025.PanelFrm,
                                  ByRef meanInfo As BoundaryCalculator.GSMeanType, ByRef powerSelector As Integer, ByRef infinityValue As Double,
                                  ByRef meanFormat As String, ByRef boundFormat As String, ByRef probabilityFormat As String, ByRef infoFormat As String,
                                  ByRef table As Object(,), ByRef rulers As PassStructures.RulerType(), ByRef header As PassStructures.HeType)
        Dim alternative As Integer
        ' delIndex stays 1, the only delta slot RunDesign fills, so every heading reads Del(1).
        Dim delIndex As Integer = 1
        Dim headerWritten As Integer = 0

        reportCount = 0
        For row As Integer = 1 To rowCount
            ' reportCount rises on every row, so the heading block is written only before the
            ' first row.
            If reportCount = 0 Or headerWritten = 0 Then
                headerWritten = 1
                ' The null table picks one of two titles by direction. The alternative table
                ' appends Del(delIndex).Delta of looks(lookIndex) to its title text.
                If tableKind = 0 Then
                    If looks(0).AlternativeHypo = 1 Then
                        ArgumentPacker.SetReportTitle(StringTable.GetText(1111479), 0, header)
                    Else
                        ArgumentPacker.SetReportTitle(StringTable.GetText(1111536), 0, header)
                    End If
                Else
                    ArgumentPacker.SetReportTitle(StringTable.GetText(1111726) & looks(lookIndex).Del(delIndex).Delta, 0, header)
                End If
                ' The simulation count is shown with zero decimals, and the seed line is built
                ' from randomSeed and useRandomSeed.
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetText(1111695), 0, TextFormatter.FormatValue(simulationCount, 0), 0, header, 3)
                ArgumentPacker.AddSubheading1Indexed(PseudoRandom.FormatSeedText(randomSeed, useRandomSeed, StringTable.GetText(1111920)), 2, header, 3)
                ' Both lookup checks receive looks(0) and the header, and the design check also
                ' receives powerSelector.
                BoundaryCalculator.ValidateLookupBindings(looks(0), header)
                BoundaryCalculator.ValidateLookupDesign(powerSelector, looks(0), header)
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetText(1111851), 0, looks(0).AltHypoStr, 0, header, 3)
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetText(1111798), 0, looks(0).NoninferiorityMargin, 0, header, 3)

                If tableKind = 0 Then
                    If looks(0).AlternativeHypo = 1 Then
                        ' The null-hypothesis text shows mean2 plus the margin for direction 1 and
                        ' mean2 minus the margin otherwise. For example, mean2 8 and margin 1 give
                        ' 9 or 7.
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetText(1111906), 0, looks(0).Del(delIndex).SecondMoment & StringTable.GetText(1111895) & looks(0).Del(delIndex).SecondMoment & StringTable.GetText(1099952) & looks(0).NoninferiorityMargin & StringTable.GetText(1099956) & (looks(0).Del(delIndex).SecondMoment + looks(0).NoninferiorityMargin), 0, header, 3)
                    Else
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetText(1111906), 0, looks(0).Del(delIndex).SecondMoment & StringTable.GetText(1105607) & looks(0).Del(delIndex).SecondMoment & StringTable.GetText(1105709) & looks(0).NoninferiorityMargin & StringTable.GetText(1099956) & (looks(0).Del(delIndex).SecondMoment - looks(0).NoninferiorityMargin), 0, header, 3)
                    End If
                    ' The null heading shows mean2 twice, first inside the margin expression and
                    ' again on its own line.
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetText(1105691), 0, looks(0).Del(delIndex).SecondMoment, 0, header, 3)
                    alternative = looks(0).AlternativeHypo
                    If alternative = 1 Then
                        ' For direction 1 the difference line shows the margin as entered, and
                        ' otherwise it shows the negated margin. A margin of 1 therefore appears
                        ' as 1 or -1 after the label text.
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetText(1102125), 0, StringTable.GetText(1102250) & looks(0).NoninferiorityMargin, 0, header, 3)
                    Else
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetText(1102125), 0, StringTable.GetText(1125615) & -looks(0).NoninferiorityMargin, 0, header, 3)
                    End If
                Else
                    ' The alternative heading shows mean1, mean2 and their difference from Del(1),
                    ' with no margin expression.
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetText(1111906), 0, looks(0).Del(delIndex).FirstMoment, 0, header, 3)
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetText(1105691), 0, looks(0).Del(delIndex).SecondMoment, 0, header, 3)
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetText(1102125), 0, looks(0).Del(delIndex).Delta, 0, header, 3)
                End If

                ' Sigma1(0) is printed for both tables, and Sigma2(0) is not shown.
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetText(1125596), 0, meanInfo.Sigma1(0), 0, header, 3)
                Select Case looks(0).GSDesign
                    Case 1
                        ' Design 1 writes two four-column title rows. Designs 2, 3, 4 and 7 write
                        ' a four-column row and then a six-column row. Designs 5, 6, 8 and 9 write
                        ' three rows with seven, nine and ten columns.
                        ArgumentPacker.AddColumnTitlesFour("", 0, "", 0, StringTable.GetText(1125693), 0, StringTable.GetText(1125686), 0, header)
                        ArgumentPacker.AddColumnTitlesFour(StringTable.GetText(1125662), 0, StringTable.GetText(1125641), 0, StringTable.GetText(1125686), 0, StringTable.GetText(1125643), 0, header)
                    Case 2, 3
                        If looks(0).GSDesign = 2 Then
                            looks(0).AlternativeHypo = 2
                        End If
                        ArgumentPacker.AddColumnTitlesFour("", 0, "", 0, StringTable.GetText(1125639), 0, StringTable.GetText(1125740), 0, header)
                        ArgumentPacker.AddColumnTitlesSix(StringTable.GetText(1125662), 0, StringTable.GetText(1125641), 0, StringTable.GetText(1125686), 0, StringTable.GetText(1125643), 0, StringTable.GetText(1125686), 0, StringTable.GetText(1125643), 0, header)
                    Case 4
                        ArgumentPacker.AddColumnTitlesFour("", 0, "", 0, StringTable.GetText(1125713), 0, StringTable.GetText(1125819), 0, header)
                        ArgumentPacker.AddColumnTitlesSix(StringTable.GetText(1125662), 0, StringTable.GetText(1125641), 0, StringTable.GetText(1125686), 0, StringTable.GetText(1125643), 0, StringTable.GetText(1125686), 0, StringTable.GetText(1125643), 0, header)
                    ' For designs 2, 5 and 8 this sets looks(0).AlternativeHypo to 2 on the shared
                    ' array. The change persists after return, so the later null-table call and
                    ' anything after it see 2 instead of the original 0.
                    Case 5, 6
                        If looks(0).GSDesign = 5 Then
                            looks(0).AlternativeHypo = 2
                        End If
                        ' For design 6, direction 2 selects the first title pair and direction 1
                        ' the second. Design 5 always reaches the first pair because of the
                        ' assignment just above.
                        If looks(0).AlternativeHypo = 2 Then
                            ArgumentPacker.AddColumnTitlesSeven("", 0, "", 0, StringTable.GetText(1125873), 0, "", 0, "", 0, "", 0, StringTable.GetText(1125833), 0, header)
                        Else
                            ArgumentPacker.AddColumnTitlesSeven("", 0, "", 0, StringTable.GetText(1125942), 0, "", 0, "", 0, "", 0, StringTable.GetText(1125915), 0, header)
                        End If
                        ArgumentPacker.AddColumnTitlesNine("", 0, "", 0, StringTable.GetText(1125639), 0, "", 0, StringTable.GetText(1125889), 0, "", 0, StringTable.GetText(1126006), 0, "", 0, StringTable.GetText(1125979), 0, header)
                        ArgumentPacker.AddColumnTitlesTen(StringTable.GetText(1125662), 0, StringTable.GetText(1125641), 0, StringTable.GetText(1126053), 0, StringTable.GetText(1129483), 0, StringTable.GetText(1126053), 0, StringTable.GetText(1129483), 0, StringTable.GetText(1126053), 0, StringTable.GetText(1129483), 0, StringTable.GetText(1126053), 0, StringTable.GetText(1129483), 0, header)
                    Case 7
                        ArgumentPacker.AddColumnTitlesFour("", 0, "", 0, StringTable.GetText(1125713), 0, StringTable.GetText(1125819), 0, header)
                        ArgumentPacker.AddColumnTitlesSix(StringTable.GetText(1125662), 0, StringTable.GetText(1125641), 0, StringTable.GetText(1125686), 0, StringTable.GetText(1125643), 0, StringTable.GetText(1125686), 0, StringTable.GetText(1125643), 0, header)
                    Case 8, 9
                        If looks(0).GSDesign = 8 Then
                            looks(0).AlternativeHypo = 2
                        End If
                        If looks(0).AlternativeHypo = 2 Then
                            ArgumentPacker.AddColumnTitlesSeven("", 0, "", 0, StringTable.GetText(1125873), 0, "", 0, "", 0, "", 0, StringTable.GetText(1125833), 0, header)
                        Else
                            ArgumentPacker.AddColumnTitlesSeven("", 0, "", 0, StringTable.GetText(1125942), 0, "", 0, "", 0, "", 0, StringTable.GetText(1125915), 0, header)
                        End If
                        ArgumentPacker.AddColumnTitlesNine("", 0, "", 0, StringTable.GetText(1125639), 0, "", 0, StringTable.GetText(1125889), 0, "", 0, StringTable.GetText(1126006), 0, "", 0, StringTable.GetText(1125979), 0, header)
                        ArgumentPacker.AddColumnTitlesTen(StringTable.GetText(1125662), 0, StringTable.GetText(1125641), 0, StringTable.GetText(1126053), 0, StringTable.GetText(1129483), 0, StringTable.GetText(1126053), 0, StringTable.GetText(1129483), 0, StringTable.GetText(1126053), 0, StringTable.GetText(1129483), 0, StringTable.GetText(1126053), 0, StringTable.GetText(1129483), 0, header)
                End Select
            End If

            reportCount = reportCount + 1
            ' Table columns 2 and 3 are never written. Design 1 writes four columns, designs 2, 3,
            ' 4 and 7 write six, and designs 5, 6, 8 and 9 write ten.
            Select Case looks(0).GSDesign
                Case 1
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

        ' One footer line is always added first. An empty line and a second line chosen by
        ' powerSelector follow.
        ArgumentPacker.AddFooter1Indexed(StringTable.GetText(1129673), 0, header, 0)
        ' With powerSelector 1 a fixed footer is used. Otherwise value3, the first statistic for
        ' this table, is appended to the footer text.
        If powerSelector = 1 Then
            ArgumentPacker.AddFooter1Indexed("", 0, header, 0)
            ArgumentPacker.AddFooter1Indexed(StringTable.GetText(1129819), 0, header, 0)
        Else
            ArgumentPacker.AddFooter1Indexed("", 0, header, 0)
            ArgumentPacker.AddFooter1Indexed(StringTable.GetText(1129965) & value3, 0, header, 0)
        End If
        ' The table is closed with zero precision and flag values taken from ConstantFlagValue
        ' keys 0 to 2.
        ArgumentPacker.FinishReportTable(header, 1, -1, "", "", 0, PASS_2025.Enums._Precision.Zero,
                                         ConstantTable2.ConstantFlagValue(0), ConstantTable2.ConstantFlagValue(1), ConstantTable2.ConstantFlagValue(2), 1,
                                         ConstantTable2.ConstantFlagValue(2), ConstantTable2.ConstantFlagValue(2), ConstantTable2.ConstantFlagValue(2), ConstantTable2.ConstantFlagValue(2),
                                         ConstantTable2.ConstantFlagValue(1), ConstantTable2.ConstantFlagValue(1), ConstantTable2.ConstantFlagValue(1),
                                         ConstantTable2.ConstantFlagValue(2), ConstantTable2.ConstantFlagValue(2))
    End Sub

    ''' <summary>
    ''' Stages up to lastStage give an empty string. A value equal to the key 9 sentinel assigns
    ''' nothing, so Nothing is returned.
    ''' </summary>
    Private Function FormatStageValue(ByRef stage As Integer, ByRef lastStage As Integer, ByRef value As Double, ByRef format As String) As String
        Dim result As String

        ' With lastStage 3, stages 1 to 3 give an empty string. Stage 4 gives the formatted value
        ' unless it equals the sentinel.
        If stage <= lastStage Then
            result = ""
        ElseIf value <> ConstantTable2.ConstantKeyValue(9) Then
            result = TextFormatter.FormatWithPattern(value, format)
        End If
        Return result
    End Function

    ''' <summary>
    ''' Each LineUpDown slot belongs to one boundary line. Slots not set for a design keep their
    ''' previous values. Two-sided designs 2, 5 and 8 set fixed directions whatever the alternative
    ''' is.
    ''' </summary>
    Private Sub SetLineDirections(ByRef parms As ChartModel.SpInParmsType, ByRef looks As BoundaryCalculator.LookType())
        ' sets the associated line ups
        With parms.GSParms
            ' The direction is read once from looks(0). A value other than 1 or 2 falls through
            ' the inner Selects and changes no slot for designs 1, 3, 4, 6, 7 and 9.
            Dim alternative As Integer = looks(0).AlternativeHypo
            Select Case looks(0).GSDesign
                ' For design 1, direction 1 sets slot 2 to 0 and direction 2 sets it to 1. No
                ' other slot is touched.
                Case 1
                    Select Case alternative
                        Case 1
                            .LineUpDown(2) = 0
                        Case 2
                            .LineUpDown(2) = 1
                    End Select
                Case 2
                    .LineUpDown(2) = 1
                    .LineUpDown(3) = 0
                Case 3
                    Select Case alternative
                        Case 1
                            .LineUpDown(2) = 0
                            .LineUpDown(3) = 1
                        Case 2
                            .LineUpDown(2) = 1
                            .LineUpDown(3) = 0
                    End Select
                ' Designs 4 and 7 both set slot 4 to 1 for direction 1 and to 0 for direction 2.
                ' Design 4 also sets slot 2, and design 7 does not.
                Case 4
                    Select Case alternative
                        Case 1
                            .LineUpDown(2) = 0
                            .LineUpDown(4) = 1
                        Case 2
                            .LineUpDown(2) = 1
                            .LineUpDown(4) = 0
                    End Select
                Case 5
                    .LineUpDown(2) = 1
                    .LineUpDown(4) = 0
                    .LineUpDown(3) = 0
                    .LineUpDown(5) = 1
                ' Design 6 sets all four slots 2 to 5, and its direction 2 gives the same values
                ' that design 5 always sets.
                Case 6
                    Select Case alternative
                        Case 1
                            .LineUpDown(2) = 0
                            .LineUpDown(4) = 1
                            .LineUpDown(3) = 1
                            .LineUpDown(5) = 0
                        Case 2
                            .LineUpDown(2) = 1
                            .LineUpDown(4) = 0
                            .LineUpDown(3) = 0
                            .LineUpDown(5) = 1
                    End Select
                Case 7
                    Select Case alternative
                        Case 1
                            .LineUpDown(4) = 1
                        Case 2
                            .LineUpDown(4) = 0
                    End Select
                ' Design 8 sets slots 4 and 5 to the same values as design 9 with direction 2.
                Case 8
                    .LineUpDown(4) = 0
                    .LineUpDown(5) = 1
                Case 9
                    Select Case alternative
                        Case 1
                            .LineUpDown(4) = 1
                            .LineUpDown(5) = 0
                        Case 2
                            .LineUpDown(4) = 0
                            .LineUpDown(5) = 1
                    End Select
            End Select
        End With
    End Sub

    ''' <summary>
    ''' NumStages is copied before the array allocation below, so target arrays are sized to the
    ''' source stage count.
    ''' </summary>
    Private Sub CopyLookSettings(ByRef source As BoundaryCalculator.LookType, ByRef target As BoundaryCalculator.LookType)
        ' copies the settings of source to target
        target.GSDesign = source.GSDesign
        ' The scalars copied are the design, the two stage counts, the direction, Sides and the
        ' two rates, and the four spending functions go through CopySpendingFunction. The means,
        ' Del, the sample sizes, the sigmas and the information arrays are not set by this method.
        target.NumStages = source.NumStages
        target.NumStagesData = source.NumStagesData
        target.AlternativeHypo = source.AlternativeHypo
        target.Sides = source.Sides
        target.TestAlpha = source.TestAlpha
        target.TestBeta = source.TestBeta
        ' CopySpendingFunction runs before the allocations below. Because target.NumStages was
        ' just copied from the source, the arrays of both functions are then sized to the same
        ' stage count.
        BoundaryCalculator.CopySpendingFunction(source.BoundaryEfficacySpending, target.BoundaryEfficacySpending)
        BoundaryCalculator.CopySpendingFunction(source.BoundaryHarmSpending, target.BoundaryHarmSpending)
        BoundaryCalculator.CopySpendingFunction(source.BoundaryFutilityEfficacySpending, target.BoundaryFutilityEfficacySpending)
        BoundaryCalculator.CopySpendingFunction(source.BoundaryFutilityHarmSpending, target.BoundaryFutilityHarmSpending)
        ' Arrays are allocated on the source as well as the target, so calling this changes the
        ' source.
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
