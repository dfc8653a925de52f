Imports PASS_2025.ConstantTable2

Partial Module DesignUtilities

    ''' <summary>
    ''' Runs the whole design and reports through its ByRef arguments. Formats, show flags,
    ''' spendingSides, numStages, minIndex, lastLook, lookIndex, result1 to result4, selectedResult
    ''' and selectedResult2 are written for the caller. decimals is read to build the format strings
    ''' and only afterwards overwritten. Failures are reported solely by putting text in
    ''' errorMessage and returning early, after the qnz calls or after information spacing is
    ''' parsed, and outputs not yet reached keep the values the caller passed in.
    ''' </summary>
    Private Sub CalculateGroupSequentialDesign(ByRef solveMode As Integer, ByRef targetValue As Double, ByRef solveFor As Integer, ByRef resultCode As Integer, ByRef mean1 As Double, ByRef mean2 As Double, ByRef margin As Double, ByRef sigma1 As Double, ByRef sigma2 As Double, ByRef alpha As Double, ByRef n1 As Double, ByRef n2 As Double, ByRef result3 As Double, ByRef result4 As Double, ByRef result1 As Double, ByRef result2 As Double, ByRef selectedResult As Double, ByRef selectedResult2 As Double, ByRef missingValue As Double, ByRef decimals As Double, ByRef designMean As Double, ByRef looks() As BoundaryCalculator.LookType, ByRef numStages As Integer, ByRef minIndex As Integer, ByRef lookIndex As Integer, ByRef lastLook As Integer, ByRef simulationCount As Integer, ByRef seed As Double, ByRef useSeed As Boolean, ByRef addCounts() As Integer, ByRef plotFlags() As Integer, ByRef errorMessage As String, ByRef spendingSides As Integer, ByRef showSummary As Integer, ByRef showDetails As Integer, ByRef showBounds As Integer, ByRef showAlphaSpending As Integer, ByRef showBetaSpending As Integer, ByRef panelValues() As PassStructures.PanelObjType, ByRef panelObjects() As Object, ByRef sectionCount As Integer, ByRef reportCode As Integer, ByRef sections() As PassStructures.SectionListType, ByRef boundaryOption As Integer, ByRef outputType As Integer, ByRef zFormat As String, ByRef powerFormat As String, ByRef probFormat As String, ByRef infoFormat As String, ByRef boundFormat As String, ByRef nFormat As String, ByRef meanFormat As String, ByRef countFormat As String, ByRef deltaFormat As String, ByRef timeFormat As String, ByRef testAlpha As Double, ByRef testBeta As Double, ByRef plotNames() As String, ByRef subjects() As BoundaryCalculator.GSSubjectType, ByRef sequential As BoundaryCalculator.GroupSequentialType, ByRef meanData As BoundaryCalculator.GSMeanType, ByRef rulers() As PassStructures.RulerType, ByRef panel As PASS_2025.PanelFrm, ByRef header As PassStructures.HeType)

        ' Panel entries are named below by the number passed to ConstantHashValue. Entry 1637
        ' gives numLooks, which sizes the per-stage arrays: with numLooks 4, looks gets indices 0
        ' to 5 and each stage array 0 to 4, with index 0 holding the design-level value.
        Dim numLooks As Integer = CInt(panelValues(ConstantHashValue(1637)).ValueArray(0))
        Dim resultA As Double, resultB As Double
        ' Only the two khs calls and the two WriteSummaryReport calls touch these tables in this
        ' method, and WriteSummaryReport reads them by stage row and column.
        Dim resultsTable1(,) As Object, resultsTable2(,) As Object
        Dim footer1 As Double, footer2 As Double, footer3 As Double, footer4 As Double
        Dim infoSpacing As Object
        Dim stage As Integer, idx As Integer, copyIndex As Integer
        Dim futilityBeta As Double
        Dim resultIndex As Integer
        Dim mean1Count As Integer, mean2Count As Integer
        Dim mean1Values() As Double, mean2Values() As Double
        Dim mean1Error As String, mean2Error As String
        Dim mean1List As String, mean2List As String
        Dim normalizeError As Integer
        ' Each of these arrays holds clones of looks reshaped for one boundary computation and is
        ' sized only inside the design branch that uses it.
        Dim boundLooks() As BoundaryCalculator.LookType
        Dim efficacyLooks() As BoundaryCalculator.LookType
        Dim futilityLooks() As BoundaryCalculator.LookType
        Dim harmLooks() As BoundaryCalculator.LookType
        Dim futilityHarmLooks() As BoundaryCalculator.LookType
        Dim plotRulers() As PassStructures.RulerType

        ' looks gets one slot past the last stage because every boundary branch clones and copies
        ' back indices 0 to numStages + 1; shrinking this ReDim would make those loops run off the
        ' end.
        ReDim looks(numLooks + 1)
        ' missingValue is the sentinel against which designs 6 and 9 compare the absolute value of
        ' each lower bound before testing for overlap, so both signs of it count as missing.
        missingValue = ConstantKeyValue(20)
        ' All ten format strings are built from the caller's decimals. decimals is overwritten
        ' with ConstantKeyValue(5) further down, so moving that assignment above this block would
        ' change every format.
        nFormat = TextFormatter.BuildNumberFormat(panelValues(ConstantHashValue(1711)).ValueArray(0), decimals)
        probFormat = TextFormatter.BuildNumberFormat(panelValues(ConstantHashValue(1712)).ValueArray(0), decimals)
        deltaFormat = TextFormatter.BuildNumberFormat(panelValues(ConstantHashValue(2076)).ValueArray(0), decimals)
        countFormat = TextFormatter.BuildNumberFormat(panelValues(ConstantHashValue(1264)).ValueArray(0), decimals)
        powerFormat = TextFormatter.BuildNumberFormat(panelValues(ConstantHashValue(1713)).ValueArray(0), decimals)
        boundFormat = TextFormatter.BuildNumberFormat(panelValues(ConstantHashValue(1714)).ValueArray(0), decimals)
        zFormat = TextFormatter.BuildNumberFormat(panelValues(ConstantHashValue(1715)).ValueArray(0), decimals)
        meanFormat = TextFormatter.BuildNumberFormat(panelValues(ConstantHashValue(1718)).ValueArray(0), decimals)
        infoFormat = TextFormatter.BuildNumberFormat(panelValues(ConstantHashValue(1716)).ValueArray(0), decimals)
        timeFormat = TextFormatter.BuildNumberFormat(panelValues(ConstantHashValue(1717)).ValueArray(0), decimals)
        ' boundaryOption is read once and used twice later: design 3 decides from it whether a
        ' lower bound is negated, and the spending report writers decide from it how many sections
        ' to print.
        boundaryOption = CInt(panelValues(ConstantHashValue(1652)).ValueArray(0))
        ' The panel stores the design choice zero-based, so adding 1 matches the Case labels. The
        ' Select that follows replaces 2 and 3 with ConstantHashValue(7) and ConstantHashValue(6)
        ' and leaves every other value as read, and all later branches test the mapped value.
        looks(0).GSDesign = CInt(panelValues(ConstantHashValue(1645)).ValueArray(0) + 1)

        Select Case looks(0).GSDesign
            Case 1
                looks(0).GSDesign = 1
            Case 2
                looks(0).GSDesign = ConstantHashValue(7)
            Case 3
                looks(0).GSDesign = ConstantHashValue(6)
        End Select

        simulationCount = CInt(panelValues(ConstantHashValue(1695)).ValueArray(0))
        ' A simulation count below ConstantHashValue(2) is replaced by ConstantHashValue(541)
        ' instead of being reported as an error, so a too-small entry still gives a run.
        If simulationCount < ConstantHashValue(2) Then simulationCount = ConstantHashValue(541)
        outputType = CInt(panelValues(ConstantHashValue(1699)).ValueArray(0))
        ' Each show flag is only tested against zero at the end of the method, where it gates one
        ' report writer; any non-zero value turns its report on.
        showSummary = CInt(panelValues(ConstantHashValue(1703)).ValueArray(0))
        showDetails = CInt(panelValues(ConstantHashValue(1704)).ValueArray(0))
        showBounds = CInt(panelValues(ConstantHashValue(1705)).ValueArray(0))
        showAlphaSpending = CInt(panelValues(ConstantHashValue(1706)).ValueArray(0))
        showBetaSpending = CInt(panelValues(ConstantHashValue(1707)).ValueArray(0))

        ' Designs fall into three groups by position. Designs 1, 4 and 7 read the alternative from
        ' entry 670 and use spendingSides 1; designs 2, 5 and 8 force AlternativeHypo to 0;
        ' designs 3, 6 and 9 read entry 1649. The last two groups use spendingSides
        ' ConstantHashValue(2), and the +1 turns a zero-based panel choice into the 1 or 2 tested
        ' below. A design outside 1 to 9 leaves both values as they were.
        Select Case looks(0).GSDesign
            Case 1
                looks(0).AlternativeHypo = CInt(panelValues(ConstantHashValue(670)).ValueArray(0) + 1)
                spendingSides = 1
            Case 2
                looks(0).AlternativeHypo = 0
                spendingSides = ConstantHashValue(2)
            Case 3
                looks(0).AlternativeHypo = CInt(panelValues(ConstantHashValue(1649)).ValueArray(0) + 1)
                spendingSides = ConstantHashValue(2)
            Case 4
                looks(0).AlternativeHypo = CInt(panelValues(ConstantHashValue(670)).ValueArray(0) + 1)
                spendingSides = 1
            Case 5
                looks(0).AlternativeHypo = 0
                spendingSides = ConstantHashValue(2)
            Case 6
                looks(0).AlternativeHypo = CInt(panelValues(ConstantHashValue(1649)).ValueArray(0) + 1)
                spendingSides = ConstantHashValue(2)
            Case 7
                looks(0).AlternativeHypo = CInt(panelValues(ConstantHashValue(670)).ValueArray(0) + 1)
                spendingSides = 1
            Case 8
                looks(0).AlternativeHypo = 0
                spendingSides = ConstantHashValue(2)
            Case 9
                looks(0).AlternativeHypo = CInt(panelValues(ConstantHashValue(1649)).ValueArray(0) + 1)
                spendingSides = ConstantHashValue(2)
        End Select
        ' The hold copy is needed because every Prepare helper overwrites AlternativeHypo on its
        ' clones; each boundary branch puts this value back after cloning those copies into looks.
        looks(0).AlternativeHypoHold = looks(0).AlternativeHypo

        ' AlternativeHypo 0 gets Sides ConstantKeyValue(8) and 1 or 2 get ConstantKeyValue(0),
        ' each with its own label; any other value leaves Sides and AltHypoStr unset here.
        Select Case looks(0).AlternativeHypo
            Case 0
                looks(0).Sides = ConstantKeyValue(8)
                looks(0).AltHypoStr = StringTable.GetString(1084226)
            Case 1
                looks(0).Sides = ConstantKeyValue(0)
                looks(0).AltHypoStr = StringTable.GetString(1089036)
            Case 2
                looks(0).Sides = ConstantKeyValue(0)
                looks(0).AltHypoStr = StringTable.GetString(1089140)
        End Select

        ' For designs ConstantHashValue(12), ConstantHashValue(8) and ConstantHashValue(25) the
        ' label just chosen is replaced by one fixed string, whatever AlternativeHypo is.
        Select Case looks(0).GSDesign
            Case ConstantHashValue(12), ConstantHashValue(8), ConstantHashValue(25)
                looks(0).AltHypoStr = StringTable.GetString(1089104)
        End Select

        ' The With block seeds the single delta entry that the summary headings read:
        ' Del(1).FirstMoment is mean1, SecondMoment is mean2 and Delta their difference, so means
        ' of 12 and 10 give a delta of 2. ReDim .Del(1) makes indices 0 and 1, and only index 1 is
        ' filled.
        With looks(0)
            .Mean1Design = mean1
            .Mean2Design = mean2
            .NoninferiorityMargin = margin
            .DeltaDesign = .Mean1Design - .Mean2Design
            .DeltaData = .DeltaDesign
            mean1Count = 0
            mean2Count = 0
            ' The value arrays start with upper bound ConstantHashValue(2) - 1 and the counts
            ' start at zero before ParseNumbersInRange receives the count, the array and the error
            ' string ByRef as its last three arguments.
            ReDim mean1Values(ConstantHashValue(2) - 1)
            ReDim mean2Values(ConstantHashValue(2) - 1)
            mean1Error = ""
            mean2Error = ""
            mean1List = CStr(panelValues(ConstantHashValue(1987)).ValueArray(0))
            mean2List = CStr(panelValues(ConstantHashValue(1988)).ValueArray(0))
            ' Both lists, from entries 1987 and 1988, use the same separator string from the
            ' string table and the same pair of bound constants, ConstantKeyValue(140) and
            ' ConstantKeyValue(141).
            DelimitedTextParser.ParseNumbersInRange(mean1List, StringTable.GetString(1089168), ConstantKeyValue(140), ConstantKeyValue(141), mean1Count, mean1Values, mean1Error)
            DelimitedTextParser.ParseNumbersInRange(mean2List, StringTable.GetString(1089168), ConstantKeyValue(140), ConstantKeyValue(141), mean2Count, mean2Values, mean2Error)
            ' iDelRptId and NumDels are both 1, matching the single Del entry filled just below;
            ' code that loops over Del up to NumDels sees exactly one delta.
            .iDelRptId = 1
            .NumDels = 1
            ReDim .Del(.NumDels)
            .Del(1).Delta = .DeltaDesign
            .Del(1).FirstMoment = .Mean1Design
            .Del(1).SecondMoment = .Mean2Design
            .DelDesignFlag = 1
        End With
        ' designMean takes mean1, and decimals is reset only now, after every format above was
        ' built from its incoming value; the caller sees the new value because decimals is ByRef.
        looks(0).Delta = looks(0).DeltaDesign
        designMean = mean1
        decimals = ConstantKeyValue(5)
        ' NumStages set here is the count that FillStageSigmas, ComputeInformation and
        ' CopyLookSettings loop over, and it becomes numStages at the start of the boundary phase.
        looks(0).NumStages = numLooks

        ' Each design fills the spending functions it uses through qnz, passing the function to
        ' fill third from last. Argument pairs (1, 0), (1, 1), (ConstantHashValue(2),
        ' ConstantHashValue(2)) and (ConstantHashValue(2), ConstantHashValue(12)) go with the
        ' efficacy, harm, futility and futility-harm functions. Designs 1 and 2 fill efficacy
        ' only, 3 adds harm, 4, 5, 7 and 8 add futility, and 6 and 9 fill all four.
        Select Case looks(0).GSDesign
            Case 1
                ' Designs 1 and 2 pass identical arguments to qnz; they differ only in the
                ' AlternativeHypo and spendingSides set earlier.
                BoundaryCalculator.qnz(boundaryOption, 1, 0, panelValues(ConstantHashValue(1656)), panelValues(ConstantHashValue(1658)), panelValues(ConstantHashValue(1660)), panelValues(ConstantHashValue(1662)), alpha, panelValues(ConstantHashValue(1666)), panelValues(0), panelValues(0), panelValues(ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, spendingSides, errorMessage)
            Case 2
                BoundaryCalculator.qnz(boundaryOption, 1, 0, panelValues(ConstantHashValue(1656)), panelValues(ConstantHashValue(1658)), panelValues(ConstantHashValue(1660)), panelValues(ConstantHashValue(1662)), alpha, panelValues(ConstantHashValue(1666)), panelValues(0), panelValues(0), panelValues(ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, spendingSides, errorMessage)
            Case 3
                BoundaryCalculator.qnz(boundaryOption, 1, 0, panelValues(ConstantHashValue(1656)), panelValues(ConstantHashValue(1658)), panelValues(ConstantHashValue(1660)), panelValues(ConstantHashValue(1662)), alpha, panelValues(ConstantHashValue(1666)), panelValues(0), panelValues(0), panelValues(ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, spendingSides, errorMessage)
                ' The harm call reads its function entries from 1668 to 1673 but keeps alpha as
                ' its level, so harm and efficacy both spend against the same alpha.
                BoundaryCalculator.qnz(boundaryOption, 1, 1, panelValues(ConstantHashValue(1668)), panelValues(ConstantHashValue(1669)), panelValues(ConstantHashValue(1670)), panelValues(ConstantHashValue(1671)), alpha, panelValues(ConstantHashValue(1673)), panelValues(0), panelValues(0), panelValues(ConstantHashValue(1672)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryHarmSpending, spendingSides, errorMessage)
            Case 4
                ' futilityBeta comes from entry 1675, the same entry testBeta reads later, so the
                ' futility qnz calls and the beta-spending reports use one level.
                futilityBeta = NumericHelpers.GetNumberNormalized(panelValues(ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.qnz(boundaryOption, 1, 0, panelValues(ConstantHashValue(1656)), panelValues(ConstantHashValue(1658)), panelValues(ConstantHashValue(1660)), panelValues(ConstantHashValue(1662)), alpha, panelValues(ConstantHashValue(1666)), panelValues(0), panelValues(0), panelValues(ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, spendingSides, errorMessage)
                ' The futility call takes futilityBeta as its level and its function entries from
                ' 1676 to 1683 and 1692, filling BoundaryFutilityEfficacySpending.
                BoundaryCalculator.qnz(boundaryOption, ConstantHashValue(2), ConstantHashValue(2), panelValues(ConstantHashValue(1676)), panelValues(ConstantHashValue(1678)), panelValues(ConstantHashValue(1679)), panelValues(ConstantHashValue(1680)), futilityBeta, panelValues(ConstantHashValue(1682)), panelValues(ConstantHashValue(1683)), panelValues(ConstantHashValue(1692)), panelValues(ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, spendingSides, errorMessage)
            Case 5
                futilityBeta = NumericHelpers.GetNumberNormalized(panelValues(ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.qnz(boundaryOption, 1, 0, panelValues(ConstantHashValue(1656)), panelValues(ConstantHashValue(1658)), panelValues(ConstantHashValue(1660)), panelValues(ConstantHashValue(1662)), alpha, panelValues(ConstantHashValue(1666)), panelValues(0), panelValues(0), panelValues(ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, spendingSides, errorMessage)
                BoundaryCalculator.qnz(boundaryOption, ConstantHashValue(2), ConstantHashValue(2), panelValues(ConstantHashValue(1676)), panelValues(ConstantHashValue(1678)), panelValues(ConstantHashValue(1679)), panelValues(ConstantHashValue(1680)), futilityBeta, panelValues(ConstantHashValue(1682)), panelValues(ConstantHashValue(1683)), panelValues(ConstantHashValue(1692)), panelValues(ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, spendingSides, errorMessage)
            Case 6
                futilityBeta = NumericHelpers.GetNumberNormalized(panelValues(ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.qnz(boundaryOption, 1, 0, panelValues(ConstantHashValue(1656)), panelValues(ConstantHashValue(1658)), panelValues(ConstantHashValue(1660)), panelValues(ConstantHashValue(1662)), alpha, panelValues(ConstantHashValue(1666)), panelValues(0), panelValues(0), panelValues(ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, spendingSides, errorMessage)
                BoundaryCalculator.qnz(boundaryOption, 1, 1, panelValues(ConstantHashValue(1668)), panelValues(ConstantHashValue(1669)), panelValues(ConstantHashValue(1670)), panelValues(ConstantHashValue(1671)), alpha, panelValues(ConstantHashValue(1673)), panelValues(0), panelValues(0), panelValues(ConstantHashValue(1672)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryHarmSpending, spendingSides, errorMessage)
                BoundaryCalculator.qnz(boundaryOption, ConstantHashValue(2), ConstantHashValue(2), panelValues(ConstantHashValue(1676)), panelValues(ConstantHashValue(1678)), panelValues(ConstantHashValue(1679)), panelValues(ConstantHashValue(1680)), futilityBeta, panelValues(ConstantHashValue(1682)), panelValues(ConstantHashValue(1683)), panelValues(ConstantHashValue(1692)), panelValues(ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, spendingSides, errorMessage)
                ' The futility-harm call shares futilityBeta and entry 1692 with the futility call
                ' but takes its function entries from 1685 to 1691.
                BoundaryCalculator.qnz(boundaryOption, ConstantHashValue(2), ConstantHashValue(12), panelValues(ConstantHashValue(1685)), panelValues(ConstantHashValue(1686)), panelValues(ConstantHashValue(1687)), panelValues(ConstantHashValue(1688)), futilityBeta, panelValues(ConstantHashValue(1690)), panelValues(ConstantHashValue(1691)), panelValues(ConstantHashValue(1692)), panelValues(ConstantHashValue(1689)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityHarmSpending, spendingSides, errorMessage)
            Case 7
                futilityBeta = NumericHelpers.GetNumberNormalized(panelValues(ConstantHashValue(1675)).ValueArray(0))
                ' From design 7 on, entry 1681 is passed to the efficacy call in the argument
                ' position where designs 1 to 6 pass entry 1664, and design 9 passes entry 1689 to
                ' its harm call in the matching position.
                BoundaryCalculator.qnz(boundaryOption, 1, 0, panelValues(ConstantHashValue(1656)), panelValues(ConstantHashValue(1658)), panelValues(ConstantHashValue(1660)), panelValues(ConstantHashValue(1662)), alpha, panelValues(ConstantHashValue(1666)), panelValues(0), panelValues(0), panelValues(ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, spendingSides, errorMessage)
                BoundaryCalculator.qnz(boundaryOption, ConstantHashValue(2), ConstantHashValue(2), panelValues(ConstantHashValue(1676)), panelValues(ConstantHashValue(1678)), panelValues(ConstantHashValue(1679)), panelValues(ConstantHashValue(1680)), futilityBeta, panelValues(ConstantHashValue(1682)), panelValues(ConstantHashValue(1683)), panelValues(ConstantHashValue(1692)), panelValues(ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, spendingSides, errorMessage)
            Case 8
                futilityBeta = NumericHelpers.GetNumberNormalized(panelValues(ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.qnz(boundaryOption, 1, 0, panelValues(ConstantHashValue(1656)), panelValues(ConstantHashValue(1658)), panelValues(ConstantHashValue(1660)), panelValues(ConstantHashValue(1662)), alpha, panelValues(ConstantHashValue(1666)), panelValues(0), panelValues(0), panelValues(ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, spendingSides, errorMessage)
                BoundaryCalculator.qnz(boundaryOption, ConstantHashValue(2), ConstantHashValue(2), panelValues(ConstantHashValue(1676)), panelValues(ConstantHashValue(1678)), panelValues(ConstantHashValue(1679)), panelValues(ConstantHashValue(1680)), futilityBeta, panelValues(ConstantHashValue(1682)), panelValues(ConstantHashValue(1683)), panelValues(ConstantHashValue(1692)), panelValues(ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, spendingSides, errorMessage)
            Case 9
                futilityBeta = NumericHelpers.GetNumberNormalized(panelValues(ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.qnz(boundaryOption, 1, 0, panelValues(ConstantHashValue(1656)), panelValues(ConstantHashValue(1658)), panelValues(ConstantHashValue(1660)), panelValues(ConstantHashValue(1662)), alpha, panelValues(ConstantHashValue(1666)), panelValues(0), panelValues(0), panelValues(ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, spendingSides, errorMessage)
                BoundaryCalculator.qnz(boundaryOption, 1, 1, panelValues(ConstantHashValue(1668)), panelValues(ConstantHashValue(1669)), panelValues(ConstantHashValue(1670)), panelValues(ConstantHashValue(1671)), alpha, panelValues(ConstantHashValue(1673)), panelValues(0), panelValues(0), panelValues(ConstantHashValue(1689)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryHarmSpending, spendingSides, errorMessage)
                BoundaryCalculator.qnz(boundaryOption, ConstantHashValue(2), ConstantHashValue(2), panelValues(ConstantHashValue(1676)), panelValues(ConstantHashValue(1678)), panelValues(ConstantHashValue(1679)), panelValues(ConstantHashValue(1680)), futilityBeta, panelValues(ConstantHashValue(1682)), panelValues(ConstantHashValue(1683)), panelValues(ConstantHashValue(1692)), panelValues(ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, spendingSides, errorMessage)
                BoundaryCalculator.qnz(boundaryOption, ConstantHashValue(2), ConstantHashValue(12), panelValues(ConstantHashValue(1685)), panelValues(ConstantHashValue(1686)), panelValues(ConstantHashValue(1687)), panelValues(ConstantHashValue(1688)), futilityBeta, panelValues(ConstantHashValue(1690)), panelValues(ConstantHashValue(1691)), panelValues(ConstantHashValue(1692)), panelValues(ConstantHashValue(1689)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityHarmSpending, spendingSides, errorMessage)
        End Select

        ' Any non-empty errorMessage stops the method here, before the efficacy spending fields
        ' below are rewritten; the method itself does not clear errorMessage before the qnz calls.
        If errorMessage > "" Then Exit Sub

        ' FuncID is read again from entry 1656 after qnz, replacing whatever qnz stored. FuncParm
        ' defaults to ConstantKeyValue(5), and only FuncID 0 (entry 1658) and FuncID
        ' ConstantHashValue(8) (entry 1660) read a parameter.
        looks(0).BoundaryEfficacySpending.FuncID = CInt(panelValues(ConstantHashValue(1656)).ValueArray(0))
        looks(0).BoundaryEfficacySpending.FuncParm = ConstantKeyValue(5)
        Select Case looks(0).BoundaryEfficacySpending.FuncID
            Case 0
                looks(0).BoundaryEfficacySpending.FuncParm = NumericHelpers.GetNumberNormalized(panelValues(ConstantHashValue(1658)).ValueArray(0))
            Case ConstantHashValue(8)
                looks(0).BoundaryEfficacySpending.FuncParm = NumericHelpers.GetNumberNormalized(panelValues(ConstantHashValue(1660)).ValueArray(0))
        End Select

        ' The display name is chosen by FuncID from the string table. IDs 6 and 0 splice FuncParm
        ' into the text with Double.ToString, which follows the current culture's decimal
        ' separator. ID 7 and any ID outside 0 to 7 leave Name as it was.
        Select Case looks(0).BoundaryEfficacySpending.FuncID
            Case 3
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetString(1087225)
            Case 4
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetString(1086364)
            Case 5
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetString(1086339)
            Case 6
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetString(1086443) & looks(0).BoundaryEfficacySpending.FuncParm.ToString() & StringTable.GetString(1086407)
            Case 0
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetString(1109036) & looks(0).BoundaryEfficacySpending.FuncParm.ToString() & StringTable.GetString(1086407)
            Case 1
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetString(1109095)
            Case 2
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetString(1109070)
            Case 7
        End Select
        ' CInt rounds a fractional entry to the nearest integer with ties to even, so 2.5 becomes
        ' 2 and 3.5 becomes 4.
        looks(0).InitialK = CInt(NumericHelpers.GetNumberNormalized(panelValues(ConstantHashValue(1989)).ValueArray(0)))

        ' TestAlpha and TestBeta each get a hold copy because the Prepare helpers divide
        ' TestAlpha, or replace it with scaled TestBeta, on their clones; the boundary branches
        ' restore both from these holds.
        testAlpha = alpha
        testBeta = NumericHelpers.GetNumberNormalized(panelValues(ConstantHashValue(1675)).ValueArray(0))
        looks(0).TestAlpha = testAlpha
        looks(0).TestAlphaHold = testAlpha
        looks(0).TestBeta = testBeta
        looks(0).TestBetaHold = testBeta
        ' Every per-stage array gets upper bound numLooks: index 0 carries the design-level value
        ' and indices 1 to numLooks the stages.
        ReDim looks(0).Sig1K(numLooks)
        ReDim looks(0).Sig2K(numLooks)
        ReDim looks(0).Sig1Stg(numLooks)
        ReDim looks(0).Sig2Stg(numLooks)
        ReDim looks(0).Sig1KIn(numLooks)
        ReDim looks(0).Sig2KIn(numLooks)
        ReDim looks(0).Sig1StgIn(numLooks)
        ReDim looks(0).Sig2StgIn(numLooks)
        ReDim looks(0).Sample1Size(numLooks)
        ReDim looks(0).Sample2Size(numLooks)
        ReDim looks(0).N1In(numLooks)
        ReDim looks(0).N2In(numLooks)
        ' Index 0 and index numLooks both start as the full sample sizes; ComputeInformation later
        ' rewrites indices 1 to numLooks as the full size times each stage's information
        ' proportion.
        looks(0).Sample1Size(0) = n1
        looks(0).Sample2Size(0) = n2
        looks(0).Sample1Size(numLooks) = looks(0).Sample1Size(0)
        looks(0).Sample2Size(numLooks) = looks(0).Sample2Size(0)
        ' AllocateArrays is called before Sigma1(0) and Sigma2(0) are written; keep that order
        ' when moving these lines.
        meanData.AllocateArrays()
        looks(0).Sig1K(0) = sigma1
        looks(0).Sig2K(0) = sigma2
        meanData.Sigma1(0) = sigma1
        meanData.Sigma2(0) = sigma2
        ReDim looks(0).InfoVal(numLooks)
        ReDim looks(0).InfoPropsAct(numLooks)
        ' infoSpacing is an Object, so the comparisons with 0 and 1 are late-bound. Any other
        ' value leaves InfoPropsAct all zero from the ReDim above, which makes every stage's
        ' sample sizes and InfoVal zero in ComputeInformation.
        infoSpacing = panelValues(ConstantHashValue(1639)).ValueArray(0)

        If infoSpacing = 0 Then
            ' Equal spacing gives stage k the proportion k / numLooks, and VB's / returns a
            ' Double, so with numLooks 4 stages 1 to 3 get 0.25, 0.5 and 0.75. The last stage is
            ' set separately to ConstantKeyValue(0), and with numLooks 1 the loop does not run at
            ' all.
            For stage = 1 To numLooks - 1
                looks(0).InfoPropsAct(stage) = stage / numLooks
            Next stage
            looks(0).InfoPropsAct(numLooks) = ConstantKeyValue(0)
        ElseIf infoSpacing = 1 Then
            normalizeError = 0
            ' NormalizeValues receives numLooks, the trimmed text from entry 1641 and
            ' InfoPropsAct. Its codes 1, ConstantHashValue(2) and ConstantHashValue(12) each map
            ' to their own message and end the method before any stage work, and any other code
            ' falls through.
            BoundaryCalculator.NormalizeValues(numLooks, Trim(CStr(panelValues(ConstantHashValue(1641)).ValueArray(0))), looks(0).InfoPropsAct, normalizeError)
            If normalizeError = 1 Then
                errorMessage = StringTable.GetString(1109180)
                Exit Sub
            End If
            If normalizeError = ConstantHashValue(2) Then
                errorMessage = StringTable.GetString(1109239)
                Exit Sub
            End If
            If normalizeError = ConstantHashValue(12) Then
                errorMessage = StringTable.GetString(1109397)
                Exit Sub
            End If
        End If

        ' FillStageSigmas must run before ComputeInformation, which reads Sig1K(i) and Sig2K(i)
        ' for every stage through InformationValue.
        numStages = looks(0).NumStages
        FillStageSigmas(looks(0))
        ' minIndex and lastLook are both 0, so every loop over lookIndex from 0 to lastLook below
        ' handles looks(0) only, and the other elements are filled by the clone loops.
        minIndex = 0
        lastLook = minIndex
        ComputeInformation(looks(0))
        ' Stages 1 to NumStages receive the design settings of looks(0); the extra slot NumStages
        ' + 1 is not touched by this loop.
        For stage = 1 To looks(0).NumStages
            CopyLookSettings(looks(0), looks(stage))
        Next stage

        ' NominalLevel and LowBoundZ of all four spending functions are re-dimensioned to
        ' NumStages before the branches write into them by stage; ReDim without Preserve discards
        ' earlier values.
        For lookIndex = 0 To lastLook
            ReDim looks(lookIndex).BoundaryEfficacySpending.NominalLevel(looks(lookIndex).NumStages)
            ReDim looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(looks(lookIndex).NumStages)
            ReDim looks(lookIndex).BoundaryHarmSpending.NominalLevel(looks(lookIndex).NumStages)
            ReDim looks(lookIndex).BoundaryHarmSpending.LowBoundZ(looks(lookIndex).NumStages)
            ReDim looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel(looks(lookIndex).NumStages)
            ReDim looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ(looks(lookIndex).NumStages)
            ReDim looks(lookIndex).BoundaryFutilityHarmSpending.NominalLevel(looks(lookIndex).NumStages)
            ReDim looks(lookIndex).BoundaryFutilityHarmSpending.LowBoundZ(looks(lookIndex).NumStages)
        Next lookIndex

        ' Design 1 runs BuildStageBoundaries on clones and copies the clones back, so looks ends
        ' up holding the computed copies. The stage loop then lifts the bounds and nominal levels
        ' out of Del(1) into the efficacy function.
        Select Case looks(0).GSDesign
            Case 1
                ReDim boundLooks(numStages + 1)
                CopyLooks(numStages + 1, ConstantKeyValue(0), looks, boundLooks)
                BoundaryCalculator.BuildStageBoundaries(boundLooks, panel)
                CopyLooks(numStages + 1, ConstantKeyValue(0), boundLooks, looks)
                For lookIndex = 0 To lastLook
                    For stage = 1 To looks(lookIndex).NumStages
                        looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage) = looks(lookIndex).Del(1).EffectiveBoundLow(stage)
                        looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage) = looks(lookIndex).Del(1).EffectiveBoundUp(stage)
                        looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = looks(lookIndex).Del(1).AlphaNom(stage)
                    Next stage
                Next lookIndex

            ' Design 2 uses the same clone round trip but starts at stage 0, gives efficacy and
            ' harm the same lower bound, and divides each nominal level by ConstantKeyValue(8)
            ' while copying the bounds unscaled.
            Case 2
                ReDim boundLooks(numStages + 1)
                CopyLooks(numStages + 1, ConstantKeyValue(0), looks, boundLooks)
                BoundaryCalculator.BuildStageBoundaries(boundLooks, panel)
                CopyLooks(numStages + 1, ConstantKeyValue(0), boundLooks, looks)
                For lookIndex = 0 To lastLook
                    For stage = 0 To looks(lookIndex).NumStages
                        looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage) = looks(lookIndex).Del(1).EffectiveBoundLow(stage)
                        looks(lookIndex).BoundaryHarmSpending.LowBoundZ(stage) = looks(lookIndex).Del(1).EffectiveBoundLow(stage)
                        looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage) = looks(lookIndex).Del(1).EffectiveBoundUp(stage)
                        looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = looks(lookIndex).Del(1).AlphaNom(stage) / ConstantKeyValue(8)
                        ' ComputeTotalSpentCumulativeAt is given the efficacy function as both of
                        ' its spending arguments for each stage, including stage 0.
                        BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, looks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                    Next stage
                Next lookIndex

            ' Design 3 builds efficacy and harm boundaries separately with the test level divided
            ' by ConstantKeyValue(8). The harm clones carry the harm function in the efficacy
            ' slot, so BuildStageBoundaries treats both arrays alike.
            Case 3
                ReDim efficacyLooks(numStages + 1)
                ReDim harmLooks(numStages + 1)
                ' Both Prepare calls read looks(0) to looks(numStages + 1); only indices 0 to
                ' NumStages received settings from looks(0), so the extra slot passes through as
                ' it was.
                PrepareEfficacyLooks(numStages + 1, ConstantKeyValue(8), looks, efficacyLooks)
                PrepareHarmLooks(numStages + 1, ConstantKeyValue(8), looks, harmLooks)
                BoundaryCalculator.BuildStageBoundaries(efficacyLooks, panel)
                BoundaryCalculator.BuildStageBoundaries(harmLooks, panel)
                ' looks is rebuilt from the efficacy clones and the fields the Prepare helper
                ' changed are put back from the holds; Sides is set to ConstantKeyValue(0) instead
                ' of being restored.
                For copyIndex = 0 To numStages + 1
                    looks(copyIndex) = CType(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    looks(copyIndex).Sides = ConstantKeyValue(0)
                Next copyIndex
                For lookIndex = 0 To lastLook
                    For stage = 1 To looks(lookIndex).NumStages
                        ' TestDirection of the efficacy function picks which side each bound sits
                        ' on. In direction 0 the efficacy bound goes low and harm high, and with
                        ' boundaryOption 0 the efficacy upper bound is negated, so 2.5 becomes
                        ' -2.5; otherwise it is stored as computed. Direction 1 mirrors this with
                        ' the harm bound negated. Any other TestDirection sets only the nominal
                        ' levels below.
                        Select Case looks(lookIndex).BoundaryEfficacySpending.TestDirection
                            Case 0
                                If boundaryOption = 0 Then
                                    looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                Else
                                    looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                End If
                                looks(lookIndex).BoundaryHarmSpending.HighBoundZ(stage) = harmLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                ' The cumulative spending helpers are passed a clone's efficacy
                                ' slot, which on harmLooks holds the harm function, together with
                                ' the matching function on looks; SumSpending then gets the
                                ' efficacy function as its last argument in both directions.
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, harmLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryHarmSpending)
                                BoundaryCalculator.SumSpending(stage, looks(lookIndex).BoundaryHarmSpending, looks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                            Case 1
                                looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                If boundaryOption = 0 Then
                                    looks(lookIndex).BoundaryHarmSpending.LowBoundZ(stage) = -harmLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                Else
                                    looks(lookIndex).BoundaryHarmSpending.LowBoundZ(stage) = harmLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                End If
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, harmLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryHarmSpending)
                                BoundaryCalculator.SumSpending(stage, looks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryHarmSpending, looks(lookIndex).BoundaryEfficacySpending)
                        End Select
                        ' Nominal levels come straight from each clone's AlphaNom, whatever the
                        ' direction.
                        looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = efficacyLooks(lookIndex).Del(1).AlphaNom(stage)
                        looks(lookIndex).BoundaryHarmSpending.NominalLevel(stage) = harmLooks(lookIndex).Del(1).AlphaNom(stage)
                    Next stage
                Next lookIndex

            ' Design 4 pairs efficacy with futility using divisor ConstantKeyValue(0) and runs
            ' ComputeSpendingTables once with both clone arrays and an all-zero addCounts.
            Case 4
                ReDim efficacyLooks(numStages + 1)
                ReDim futilityLooks(numStages + 1)
                PrepareEfficacyLooks(numStages + 1, ConstantKeyValue(0), looks, efficacyLooks)
                PrepareFutilityLooks(numStages + 1, ConstantKeyValue(0), looks, futilityLooks)
                ' addCounts belongs to the caller and is re-dimensioned to NumStages here, so its
                ' previous contents are dropped; the loop sets every count to 0.
                ReDim addCounts(looks(0).NumStages)
                For idx = 0 To looks(0).NumStages
                    addCounts(idx) = 0
                Next idx
                BoundaryCalculator.ComputeSpendingTables(1, efficacyLooks, futilityLooks, addCounts, panel)
                For copyIndex = 0 To numStages + 1
                    ' As in design 3, looks takes the efficacy clones and regains its hypothesis,
                    ' alpha and beta from the holds, with Sides set to ConstantKeyValue(0).
                    looks(copyIndex) = CType(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    looks(copyIndex).Sides = ConstantKeyValue(0)
                Next copyIndex
                For lookIndex = 0 To lastLook
                    For stage = 1 To looks(lookIndex).NumStages
                        ' Design 4 derives nominal levels from the stored bounds with the normal
                        ' CDF. Direction 0 negates both clone bounds first, so an upper bound of 2
                        ' is stored as -2 and its level is the CDF at -2; direction 1 keeps the
                        ' bounds and uses ConstantKeyValue(0) minus the CDF.
                        Select Case looks(lookIndex).BoundaryEfficacySpending.TestDirection
                            Case 0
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
                                looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage))
                                looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ(stage))
                        End Select
                    Next stage
                Next lookIndex

            ' Design 5 splits the level by ConstantKeyValue(8). When KeepOverlapped on the
            ' futility clone is 0, the tables are recomputed after each leading interior stage
            ' whose efficacy lower bound is below ConstantKeyValue(5).
            Case 5
                ReDim efficacyLooks(numStages + 1)
                ReDim futilityLooks(numStages + 1)
                PrepareEfficacyLooks(numStages + 1, ConstantKeyValue(8), looks, efficacyLooks)
                PrepareFutilityLooks(numStages + 1, ConstantKeyValue(8), looks, futilityLooks)
                ReDim addCounts(looks(0).NumStages)
                For idx = 0 To looks(0).NumStages
                    addCounts(idx) = 0
                Next idx
                If futilityLooks(0).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    BoundaryCalculator.ComputeSpendingTables(1, efficacyLooks, futilityLooks, addCounts, panel)
                    ' Only looks(0) is scanned, over stages 1 to NumStages - 1 in order and
                    ' against the bounds of the latest recompute. Each stage still below
                    ' ConstantKeyValue(5) adds one to addCounts(lookIndex), a per-look count
                    ' rather than a per-stage one, and triggers another recompute; the first stage
                    ' that is not below ends the scan. With four stages, if stages 1 and 2 stay
                    ' below and stage 3 does not, addCounts(0) ends at 2 after three calls in all.
                    For lookIndex = 0 To lastLook
                        For idx = 1 To looks(0).NumStages - 1
                            ' Not (x < ConstantKeyValue(5)) also ends the scan when the bound is
                            ' NaN, because every comparison with NaN is false.
                            If Not (efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(idx) < ConstantKeyValue(5)) Then Exit For
                            addCounts(lookIndex) += 1
                            BoundaryCalculator.ComputeSpendingTables(1, efficacyLooks, futilityLooks, addCounts, panel)
                        Next idx
                    Next lookIndex
                Else
                    ' With KeepOverlapped non-zero the tables are computed once and addCounts
                    ' stays all zero.
                    BoundaryCalculator.ComputeSpendingTables(1, efficacyLooks, futilityLooks, addCounts, panel)
                End If
                ' Design 5 sets Sides to ConstantKeyValue(8), unlike the ConstantKeyValue(0) used
                ' by designs 3, 4, 6, 7 and 9, and still restores hypothesis and levels from the
                ' holds.
                For copyIndex = 0 To numStages + 1
                    looks(copyIndex) = CType(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    looks(copyIndex).Sides = ConstantKeyValue(8)
                Next copyIndex
                ' The harm side mirrors the efficacy side: harm low is minus efficacy high and
                ' futility-harm high is minus efficacy low, so bounds of 2.4 and 0.5 give -2.4 and
                ' -0.5. Cumulative spending comes from ComputeTotalSpentCumulativeAt on the
                ' efficacy and futility clones.
                For lookIndex = 0 To lastLook
                    For stage = 1 To looks(lookIndex).NumStages
                        looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                        looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                        looks(lookIndex).BoundaryHarmSpending.LowBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                        looks(lookIndex).BoundaryFutilityHarmSpending.HighBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                        BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                        BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                        looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = efficacyLooks(lookIndex).Del(1).AlphaNom(stage)
                        ' The futility nominal level is ConstantKeyValue(0) minus the CDF at the
                        ' clone's lower bound, the same number just stored as the futility lower
                        ' bound.
                        looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage))
                    Next stage
                Next lookIndex

            ' Design 6 prepares all four clone sets with the level divided by ConstantKeyValue(8).
            ' ComputeSpendingTables runs in mode 1 for efficacy with futility and in mode
            ' ConstantHashValue(2) for harm with futility-harm, and both calls share addCounts.
            Case 6
                ReDim efficacyLooks(numStages + 1)
                ReDim futilityLooks(numStages + 1)
                ReDim harmLooks(numStages + 1)
                ReDim futilityHarmLooks(numStages + 1)
                PrepareEfficacyLooks(numStages + 1, ConstantKeyValue(8), looks, efficacyLooks)
                PrepareFutilityLooks(numStages + 1, ConstantKeyValue(8), looks, futilityLooks)
                PrepareHarmLooks(numStages + 1, ConstantKeyValue(8), looks, harmLooks)
                PrepareFutilityHarmLooks(numStages + 1, ConstantKeyValue(8), looks, futilityHarmLooks)
                ReDim addCounts(looks(0).NumStages)
                For idx = 0 To looks(0).NumStages
                    addCounts(idx) = 0
                Next idx
                If futilityLooks(0).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    BoundaryCalculator.ComputeSpendingTables(1, efficacyLooks, futilityLooks, addCounts, panel)
                    BoundaryCalculator.ComputeSpendingTables(ConstantHashValue(2), harmLooks, futilityHarmLooks, addCounts, panel)
                    ' The scan covers the interior stages of looks(0) in order. A stage counts
                    ' only when neither lower bound has absolute value equal to missingValue and
                    ' the efficacy and harm lower bounds overlap; each counted stage bumps
                    ' addCounts(lookIndex) and recomputes both tables, and the first stage that
                    ' fails ends the scan. A TestDirection other than 0 or 1 walks every stage
                    ' without change.
                    For lookIndex = 0 To lastLook
                        For idx = 1 To looks(0).NumStages - 1
                            Select Case looks(lookIndex).BoundaryEfficacySpending.TestDirection
                                Case 0
                                    ' In direction 0 the negated efficacy bound must exceed the
                                    ' harm bound: efficacy -0.3 and harm 0.1 count, since 0.3 is
                                    ' above 0.1.
                                    If (Math.Abs(efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(idx)) = missingValue) = False And (Math.Abs(harmLooks(lookIndex).Del(1).EffectiveBoundLow(idx)) = missingValue) = False And -efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(idx) > harmLooks(lookIndex).Del(1).EffectiveBoundLow(idx) Then
                                        addCounts(lookIndex) += 1
                                        BoundaryCalculator.ComputeSpendingTables(1, efficacyLooks, futilityLooks, addCounts, panel)
                                        BoundaryCalculator.ComputeSpendingTables(ConstantHashValue(2), harmLooks, futilityHarmLooks, addCounts, panel)
                                    Else
                                        Exit For
                                    End If
                                Case 1
                                    ' In direction 1 the efficacy bound must be below the negated
                                    ' harm bound: efficacy -0.8 and harm 0.5 count, since -0.8 is
                                    ' below -0.5.
                                    If (Math.Abs(efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(idx)) = missingValue) = False And (Math.Abs(harmLooks(lookIndex).Del(1).EffectiveBoundLow(idx)) = missingValue) = False And efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(idx) < -harmLooks(lookIndex).Del(1).EffectiveBoundLow(idx) Then
                                        addCounts(lookIndex) += 1
                                        BoundaryCalculator.ComputeSpendingTables(1, efficacyLooks, futilityLooks, addCounts, panel)
                                        BoundaryCalculator.ComputeSpendingTables(ConstantHashValue(2), harmLooks, futilityHarmLooks, addCounts, panel)
                                    Else
                                        Exit For
                                    End If
                            End Select
                        Next idx
                    Next lookIndex
                Else
                    BoundaryCalculator.ComputeSpendingTables(1, efficacyLooks, futilityLooks, addCounts, panel)
                    BoundaryCalculator.ComputeSpendingTables(ConstantHashValue(2), harmLooks, futilityHarmLooks, addCounts, panel)
                End If
                ' looks again takes the efficacy clones, and the loop below writes their harm and
                ' futility functions from the other three clone arrays.
                For copyIndex = 0 To numStages + 1
                    looks(copyIndex) = CType(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    looks(copyIndex).Sides = ConstantKeyValue(0)
                Next copyIndex
                ' Each of the four functions takes its bound and cumulative spending from its own
                ' clone array; direction 0 negates the efficacy bounds and direction 1 the harm
                ' bounds. The two SumSpending calls pair harm with efficacy and futility-harm with
                ' futility, naming efficacy or futility as the last argument.
                For lookIndex = 0 To lastLook
                    For stage = 1 To looks(lookIndex).NumStages
                        Select Case looks(lookIndex).BoundaryEfficacySpending.TestDirection
                            Case 0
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
                                ' In direction 0 the efficacy and futility levels are the CDF at
                                ' their bounds and the harm and futility-harm levels are
                                ' ConstantKeyValue(0) minus the CDF; direction 1 swaps which pair
                                ' uses which form.
                                looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage))
                                looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryFutilityEfficacySpending.HighBoundZ(stage))
                                looks(lookIndex).BoundaryHarmSpending.NominalLevel(stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryHarmSpending.HighBoundZ(stage))
                                looks(lookIndex).BoundaryFutilityHarmSpending.NominalLevel(stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryFutilityHarmSpending.LowBoundZ(stage))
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
                                looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage))
                                looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ(stage))
                                looks(lookIndex).BoundaryHarmSpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryHarmSpending.LowBoundZ(stage))
                                looks(lookIndex).BoundaryFutilityHarmSpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryFutilityHarmSpending.HighBoundZ(stage))
                        End Select
                    Next stage
                Next lookIndex

            ' Design 7 matches design 4 step for step except that ComputeLookBoundaries replaces
            ' ComputeSpendingTables; the mapping of bounds and nominal levels below is the same.
            Case 7
                ReDim efficacyLooks(numStages + 1)
                ReDim futilityLooks(numStages + 1)
                PrepareEfficacyLooks(numStages + 1, ConstantKeyValue(0), looks, efficacyLooks)
                PrepareFutilityLooks(numStages + 1, ConstantKeyValue(0), looks, futilityLooks)
                ReDim addCounts(looks(0).NumStages)
                For idx = 0 To looks(0).NumStages
                    addCounts(idx) = 0
                Next idx
                BoundaryCalculator.ComputeLookBoundaries(1, efficacyLooks, futilityLooks, addCounts, panel)
                For copyIndex = 0 To numStages + 1
                    looks(copyIndex) = CType(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    looks(copyIndex).Sides = ConstantKeyValue(0)
                Next copyIndex
                For lookIndex = 0 To lastLook
                    For stage = 1 To looks(lookIndex).NumStages
                        Select Case looks(lookIndex).BoundaryEfficacySpending.TestDirection
                            Case 0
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
                                looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage))
                                looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ(stage))
                        End Select
                    Next stage
                Next lookIndex

            ' Design 8 repeats design 5 with ComputeLookBoundaries, including the scan over
            ' leading interior stages and the mirrored harm bounds.
            Case 8
                ReDim efficacyLooks(numStages + 1)
                ReDim futilityLooks(numStages + 1)
                PrepareEfficacyLooks(numStages + 1, ConstantKeyValue(8), looks, efficacyLooks)
                PrepareFutilityLooks(numStages + 1, ConstantKeyValue(8), looks, futilityLooks)
                ReDim addCounts(looks(0).NumStages)
                For idx = 0 To looks(0).NumStages
                    addCounts(idx) = 0
                Next idx
                If futilityLooks(0).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    BoundaryCalculator.ComputeLookBoundaries(1, efficacyLooks, futilityLooks, addCounts, panel)
                    For lookIndex = 0 To lastLook
                        For idx = 1 To looks(0).NumStages - 1
                            ' As in design 5, only the first unbroken run of stages below
                            ' ConstantKeyValue(5) is counted, and a NaN bound stops the run like
                            ' any bound that is not below.
                            If Not (efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(idx) < ConstantKeyValue(5)) Then Exit For
                            addCounts(lookIndex) += 1
                            BoundaryCalculator.ComputeLookBoundaries(1, efficacyLooks, futilityLooks, addCounts, panel)
                        Next idx
                    Next lookIndex
                Else
                    BoundaryCalculator.ComputeLookBoundaries(1, efficacyLooks, futilityLooks, addCounts, panel)
                End If
                For copyIndex = 0 To numStages + 1
                    looks(copyIndex) = CType(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    looks(copyIndex).Sides = ConstantKeyValue(8)
                Next copyIndex
                For lookIndex = 0 To lastLook
                    For stage = 1 To looks(lookIndex).NumStages
                        looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                        looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                        looks(lookIndex).BoundaryHarmSpending.LowBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                        looks(lookIndex).BoundaryFutilityHarmSpending.HighBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                        BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                        BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                        looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = efficacyLooks(lookIndex).Del(1).AlphaNom(stage)
                        looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage))
                    Next stage
                Next lookIndex

            ' Design 9 repeats design 6 with ComputeLookBoundaries in both modes, including the
            ' overlap scan guarded by missingValue.
            Case 9
                ReDim efficacyLooks(numStages + 1)
                ReDim futilityLooks(numStages + 1)
                ReDim harmLooks(numStages + 1)
                ReDim futilityHarmLooks(numStages + 1)
                PrepareEfficacyLooks(numStages + 1, ConstantKeyValue(8), looks, efficacyLooks)
                PrepareFutilityLooks(numStages + 1, ConstantKeyValue(8), looks, futilityLooks)
                PrepareHarmLooks(numStages + 1, ConstantKeyValue(8), looks, harmLooks)
                PrepareFutilityHarmLooks(numStages + 1, ConstantKeyValue(8), looks, futilityHarmLooks)
                ReDim addCounts(looks(0).NumStages)
                For idx = 0 To looks(0).NumStages
                    addCounts(idx) = 0
                Next idx
                If futilityLooks(0).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    BoundaryCalculator.ComputeLookBoundaries(1, efficacyLooks, futilityLooks, addCounts, panel)
                    BoundaryCalculator.ComputeLookBoundaries(ConstantHashValue(2), harmLooks, futilityHarmLooks, addCounts, panel)
                    For lookIndex = 0 To lastLook
                        For idx = 1 To looks(0).NumStages - 1
                            Select Case looks(lookIndex).BoundaryEfficacySpending.TestDirection
                                Case 0
                                    ' Both the efficacy and harm clone arrays are recomputed on
                                    ' each counted stage, because the next stage's test compares
                                    ' lower bounds from both.
                                    If (Math.Abs(efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(idx)) = missingValue) = False And (Math.Abs(harmLooks(lookIndex).Del(1).EffectiveBoundLow(idx)) = missingValue) = False And -efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(idx) > harmLooks(lookIndex).Del(1).EffectiveBoundLow(idx) Then
                                        addCounts(lookIndex) += 1
                                        BoundaryCalculator.ComputeLookBoundaries(1, efficacyLooks, futilityLooks, addCounts, panel)
                                        BoundaryCalculator.ComputeLookBoundaries(ConstantHashValue(2), harmLooks, futilityHarmLooks, addCounts, panel)
                                    Else
                                        Exit For
                                    End If
                                Case 1
                                    If (Math.Abs(efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(idx)) = missingValue) = False And (Math.Abs(harmLooks(lookIndex).Del(1).EffectiveBoundLow(idx)) = missingValue) = False And efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(idx) < -harmLooks(lookIndex).Del(1).EffectiveBoundLow(idx) Then
                                        addCounts(lookIndex) += 1
                                        BoundaryCalculator.ComputeLookBoundaries(1, efficacyLooks, futilityLooks, addCounts, panel)
                                        BoundaryCalculator.ComputeLookBoundaries(ConstantHashValue(2), harmLooks, futilityHarmLooks, addCounts, panel)
                                    Else
                                        Exit For
                                    End If
                            End Select
                        Next idx
                    Next lookIndex
                Else
                    BoundaryCalculator.ComputeLookBoundaries(1, efficacyLooks, futilityLooks, addCounts, panel)
                    BoundaryCalculator.ComputeLookBoundaries(ConstantHashValue(2), harmLooks, futilityHarmLooks, addCounts, panel)
                End If
                For copyIndex = 0 To numStages + 1
                    looks(copyIndex) = CType(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    looks(copyIndex).Sides = ConstantKeyValue(0)
                Next copyIndex
                For lookIndex = 0 To lastLook
                    For stage = 1 To looks(lookIndex).NumStages
                        Select Case looks(lookIndex).BoundaryEfficacySpending.TestDirection
                            Case 0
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
                                looks(lookIndex).BoundaryHarmSpending.NominalLevel(stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryHarmSpending.HighBoundZ(stage))
                                looks(lookIndex).BoundaryFutilityHarmSpending.NominalLevel(stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryFutilityHarmSpending.LowBoundZ(stage))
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
                                looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage))
                                looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ(stage))
                                looks(lookIndex).BoundaryHarmSpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryHarmSpending.LowBoundZ(stage))
                                looks(lookIndex).BoundaryFutilityHarmSpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIndex).BoundaryFutilityHarmSpending.HighBoundZ(stage))
                        End Select
                    Next stage
                Next lookIndex
        End Select

        ' The first pass calls khs with mode 1; resultA and resultB become result1 and result2,
        ' and footer1, footer2 and resultsTable1 are kept for the mode-1 summary report at the
        ' end. outputType 0 selects result1 for the comparison below and any other value result2.
        resultIndex = 0
        lookIndex = 0
        khs(1, lookIndex, numStages, looks, resultIndex, resultA, resultB, footer1, footer2, simulationCount, panel, meanData, outputType, missingValue, boundFormat, infoFormat, probFormat, countFormat, resultsTable1, rulers, header)
        result1 = resultA
        result2 = resultB
        If outputType = 0 Then
            selectedResult = result1
        Else
            selectedResult = result2
        End If
        ' With solveMode non-zero the method returns after the first pass unless solveFor is 1 and
        ' the selected result exceeds targetValue; with targetValue 0.9, a selected result of 0.85
        ' returns here and 0.92 carries on. With solveMode 0 the method always continues.
        If solveMode <> 0 AndAlso (solveFor <> 1 OrElse Not (selectedResult > targetValue)) Then Exit Sub

        ' The second pass reuses resultA and resultB, so after this call they hold the mode-0
        ' values and only result1 and result2 keep the first ones; resultsTable2, footer3 and
        ' footer4 feed the mode-0 summary report.
        khs(0, lookIndex, numStages, looks, resultIndex, resultA, resultB, footer3, footer4, simulationCount, panel, meanData, outputType, missingValue, boundFormat, infoFormat, probFormat, countFormat, resultsTable2, rulers, header)
        result3 = resultA
        result4 = resultB
        If outputType = 0 Then
            selectedResult2 = result3
        Else
            selectedResult2 = result4
        End If
        ' lookIndex is set to NumStagesFinal only for the khk call and then back to 0, so every
        ' report below is passed lookIndex 0.
        lookIndex = looks(0).NumStagesFinal
        khk(reportCode, resultCode, solveMode, targetValue, n1, n2, selectedResult, selectedResult2, lookIndex, resultIndex, looks, testAlpha, boundaryOption, zFormat, powerFormat, rulers, panelValues, header)
        ' The page title is set once khk returns, ahead of all section reports.
        header.PageTitleSettings.Title = StringTable.GetString(1109991)
        lookIndex = 0

        If showSummary <> 0 Then
            khl(lookIndex, resultIndex, numStages, looks, rulers, missingValue, powerFormat, probFormat, infoFormat, boundFormat, panelObjects, header)
        End If

        ' Plots are prepared when any of entries 1740, 1760 or 1721 is non-zero; VB's Or evaluates
        ' all three. plotFlags is re-dimensioned to numStages before khv receives it.
        If panelValues(ConstantHashValue(1740)).ValueArray(0) <> 0 Or panelValues(ConstantHashValue(1760)).ValueArray(0) <> 0 Or panelValues(ConstantHashValue(1721)).ValueArray(0) <> 0 Then
            ReDim plotFlags(numStages)
            ' sequential is passed to khv here and its NumPlots1 is tested just below, so the plot
            ' section depends on this call having run.
            khv(lookIndex, sequential, subjects, looks, missingValue, panel, panelValues, plotFlags)
        End If

        ' The plot section is added only when NumPlots1 is positive. plotRulers has upper bound
        ' ConstantHashValue(12) - 1, and only entries 1 and ConstantHashValue(2) get layouts
        ' before InsertSectionPlots receives them with plotNames, sections and sectionCount.
        If sequential.NumPlots1 > 0 Then
            ReDim plotRulers(ConstantHashValue(12) - 1)
            ArgumentPacker.SetRulerLayoutExtended(plotRulers(1), ConstantHashValue(2), ConstantKeyValue(11), ConstantKeyValue(50), ConstantKeyValue(5), ConstantKeyValue(5), ConstantKeyValue(5), ConstantKeyValue(5), ConstantKeyValue(5), 0, 0, 0, 0, 0, 0, 0)
            ArgumentPacker.SetRulerLayoutExtended(plotRulers(ConstantHashValue(2)), ConstantHashValue(6), ConstantKeyValue(142), ConstantKeyValue(68), ConstantKeyValue(143), ConstantKeyValue(144), ConstantKeyValue(132), ConstantKeyValue(145), ConstantKeyValue(146), 0, 0, 0, 0, 0, 0, 0)
            ' PictureSizeFlag and FirstSectionTitle are set on header before the insert call, so
            ' InsertSectionPlots receives a header that already has them.
            header.PictureSizeFlag = ConstantHashValue(25)
            header.FirstSectionTitle = 1
            ReDim plotNames(ConstantHashValue(76) - 1)
            ArgumentPacker.InsertSectionPlots(sequential.NumPlots1, StringTable.GetString(1108084), ConstantHashValue(2), ConstantHashValue(1358), 1, sequential.WmfName1, sectionCount, plotNames, plotRulers, sections, header)
        End If

        ' The details, bounds, alpha-spending and beta-spending reports each run only when their
        ' show flag is non-zero, always in this order, and each is passed lookIndex 0.
        If showDetails <> 0 Then
            khm(lookIndex, resultIndex, numStages, looks, rulers, missingValue, powerFormat, probFormat, infoFormat, boundFormat, nFormat, meanFormat, panelObjects, header)
        End If
        If showBounds <> 0 Then
            khn(lookIndex, resultIndex, numStages, looks, rulers, missingValue, powerFormat, probFormat, infoFormat, boundFormat, panelObjects, testAlpha, zFormat, countFormat, deltaFormat, header)
        End If
        If showAlphaSpending <> 0 Then
            WriteAlphaSpendingReports(lookIndex, numStages, looks, resultIndex, boundaryOption, testAlpha, zFormat, powerFormat, boundFormat, meanFormat, timeFormat, panelObjects, rulers, header)
        End If
        If showBetaSpending <> 0 Then
            WriteBetaSpendingReports(lookIndex, numStages, looks, resultIndex, boundaryOption, testBeta, zFormat, powerFormat, boundFormat, meanFormat, timeFormat, panelObjects, rulers, header)
        End If
        ' Both summary tables are always written once this point is reached: mode 1 with the
        ' first-pass footers and table, then mode 0 with the second-pass ones. WriteSummaryReport
        ' resets resultIndex and may set looks(0).AlternativeHypo, so the mode-0 call sees any
        ' change the mode-1 call made.
        WriteSummaryReport(1, lookIndex, numStages, looks, resultIndex, resultA, resultB, footer1, footer2, simulationCount, seed, useSeed, panel, meanData, outputType, missingValue, boundFormat, infoFormat, probFormat, countFormat, resultsTable1, rulers, header)
        WriteSummaryReport(0, lookIndex, numStages, looks, resultIndex, resultA, resultB, footer3, footer4, simulationCount, seed, useSeed, panel, meanData, outputType, missingValue, boundFormat, infoFormat, probFormat, countFormat, resultsTable2, rulers, header)

    End Sub

    ''' <summary>
    ''' Reads one column of parms into the search inputs. When inputs.EqualVariances is non-zero, row
    ''' ConstantHashValue(12) replaces row ConstantHashValue(7) both in value4 and in parms itself,
    ''' so the caller's table changes. Both limits start at ConstantKeyValue(9).
    ''' </summary>
    Private Sub SetSearchParameters(ByRef errorCode As Integer, ByRef searchFlag As Integer, ByRef column As Integer, ByRef lowerLimit As Double, ByRef upperLimit As Double, ByRef value1 As Double, ByRef value2 As Double, ByRef absoluteValue As Double, ByRef value3 As Double, ByRef value4 As Double, ByRef value5 As Double, ByRef value6 As Double, ByRef roundedValue As Double, ByRef remainder As Double, ByRef parms(,) As Double, ByRef complement As Double, ByRef inputs As PassStructures.EquivalenceInputSet)

        ' errorCode and searchFlag are reset to 0 on entry, and nothing later in the method
        ' changes them.
        errorCode = 0
        searchFlag = 0
        ' value1, value2 and value3 come from rows 1, ConstantHashValue(2) and
        ' ConstantHashValue(12) of the chosen column, and value5 and value6 from rows
        ' ConstantHashValue(15) and ConstantHashValue(8).
        value1 = parms(1, column)
        value2 = parms(ConstantHashValue(2), column)
        value3 = parms(ConstantHashValue(12), column)
        If inputs.EqualVariances <> 0 Then
            value4 = value3
            parms(ConstantHashValue(7), column) = value4
        Else
            value4 = parms(ConstantHashValue(7), column)
        End If
        value5 = parms(ConstantHashValue(15), column)
        value6 = parms(ConstantHashValue(8), column)

        ' After every branch, roundedValue is not below ConstantKeyValue(0). An AllocationMode value outside
        ' 0 to 2 leaves roundedValue and remainder as the caller passed them, though remainder is
        ' still clamped below.
        Select Case inputs.AllocationMode
            Case 0
                ' roundedValue is the rounded row ConstantHashValue(6) entry raised to at least
                ' ConstantKeyValue(0), and remainder is the rounded row ConstantHashValue(24)
                ' entry taken on its own.
                roundedValue = NumericHelpers.RoundHalfAway(parms(ConstantHashValue(6), column))
                If roundedValue < ConstantKeyValue(0) Then roundedValue = ConstantKeyValue(0)
                remainder = NumericHelpers.RoundHalfAway(parms(ConstantHashValue(24), column))
            Case 1
                roundedValue = NumericHelpers.RoundHalfAway(parms(ConstantHashValue(6), column))
                If roundedValue < ConstantKeyValue(0) Then roundedValue = ConstantKeyValue(0)
                ' remainder scales the already clamped roundedValue by the row
                ' ConstantHashValue(24) entry before rounding and taking the absolute value; with
                ' roundedValue 20 and that entry 1.5, RoundHalfAway receives 30.
                remainder = Math.Abs(NumericHelpers.RoundHalfAway(roundedValue * parms(ConstantHashValue(24), column)))
            Case 2
                ' With asak equal to ConstantHashValue(8), roundedValue is the absolute rounded
                ' product of the rounded row ConstantHashValue(6) value and the row
                ' ConstantHashValue(24) entry divided by ConstantKeyValue(10), and remainder is
                ' its absolute gap to the unrounded row ConstantHashValue(6) value.
                If inputs.asak = ConstantHashValue(8) Then
                    roundedValue = Math.Abs(NumericHelpers.RoundHalfAway(NumericHelpers.RoundHalfAway(parms(ConstantHashValue(6), column)) * parms(ConstantHashValue(24), column) / ConstantKeyValue(10)))
                    If roundedValue < ConstantKeyValue(0) Then roundedValue = ConstantKeyValue(0)
                    remainder = Math.Abs(parms(ConstantHashValue(6), column) - roundedValue)
                Else
                    roundedValue = NumericHelpers.RoundHalfAway(parms(ConstantHashValue(6), column))
                    If roundedValue < ConstantKeyValue(0) Then roundedValue = ConstantKeyValue(0)
                    ' Here the rounded value is divided by row ConstantHashValue(24) over
                    ' ConstantKeyValue(10), and remainder is the absolute rounded quotient minus
                    ' roundedValue. A zero row ConstantHashValue(24) entry makes that divisor
                    ' zero, which Double arithmetic turns into infinity or NaN instead of an
                    ' exception.
                    remainder = Math.Abs(NumericHelpers.RoundHalfAway(roundedValue / (parms(ConstantHashValue(24), column) / ConstantKeyValue(10))) - roundedValue)
                End If
        End Select
        ' Case 0 is the only branch that can hand this clamp a negative remainder, since cases 1
        ' and 2 take absolute values.
        If remainder < ConstantKeyValue(0) Then remainder = ConstantKeyValue(0)
        ' absoluteValue drops the sign of row ConstantHashValue(25), and complement is
        ' ConstantKeyValue(0) minus value6, both read after any write-back of value4 into parms.
        absoluteValue = Math.Abs(parms(ConstantHashValue(25), column))
        complement = ConstantKeyValue(0) - value6
        lowerLimit = ConstantKeyValue(9)
        upperLimit = ConstantKeyValue(9)

    End Sub

    ''' <summary>
    ''' Copies each design sigma at index 0 to every stage, both as Sig1K and Sig2K and as Sig1Stg
    ''' and Sig2Stg, so all stages share one sigma per group. The arrays must already reach
    ''' NumStages; with NumStages 0 nothing changes.
    ''' </summary>
    Private Sub FillStageSigmas(ByRef look As BoundaryCalculator.LookType)

        Dim lastStage As Integer, i As Integer

        lastStage = look.NumStages
        For i = 1 To lastStage
            look.Sig1K(i) = look.Sig1K(0)
            look.Sig2K(i) = look.Sig2K(0)
        Next i
        For i = 1 To lastStage
            look.Sig1Stg(i) = look.Sig1K(0)
            look.Sig2Stg(i) = look.Sig2K(0)
        Next i

    End Sub

    ''' <summary>
    ''' Derives per-stage sample sizes and information from the proportions in InfoPropsAct. With
    ''' proportion 0.5 at stage 1 and Sample1Size(0) of 40, Sample1Size(1) becomes 20 and InfoVal(1)
    ''' is half of InfoMaxVal(1). InfoVal and InfoMaxVal are re-dimensioned here, and Sample1Size,
    ''' Sample2Size, InfoPropsAct, Sig1K and Sig2K must already reach NumStages.
    ''' </summary>
    Private Sub ComputeInformation(ByRef look As BoundaryCalculator.LookType)

        Dim i As Integer
        Dim imax As Integer

        ReDim look.InfoVal(look.NumStages)
        ReDim look.InfoMaxVal(look.NumStages)
        imax = look.NumStages
        For i = 1 To imax
            look.Sample1Size(i) = look.Sample1Size(0) * look.InfoPropsAct(i)
            look.Sample2Size(i) = look.Sample2Size(0) * look.InfoPropsAct(i)
            ' The full sizes at index 0 are passed, not the stage sizes just computed, so
            ' InfoMaxVal changes with the stage's sigmas but never with its proportion.
            look.InfoMaxVal(i) = InformationValue(look.Sig1K(i), look.Sig2K(i), look.Sample1Size(0), look.Sample2Size(0))
            look.InfoVal(i) = look.InfoPropsAct(i) * look.InfoMaxVal(i)
        Next i
        ' InfoMaxVal(0) copies the last stage's value; with NumStages 0 the loop is skipped and
        ' index 0 keeps the zero from the ReDim.
        look.InfoMaxVal(0) = look.InfoMaxVal(look.NumStages)

    End Sub

    ''' <summary>
    ''' Replaces target(0) to target(lastIndex) inclusive with clones of source, so both arrays need
    ''' an upper bound of at least lastIndex; the main routine passes numStages + 1, matching its
    ''' ReDim of looks.
    ''' </summary>
    Private Sub CopyLooks(ByVal lastIndex As Integer, ByVal factor As Double, ByRef source() As BoundaryCalculator.LookType, ByRef target() As BoundaryCalculator.LookType)

        Dim i As Integer

        For i = 0 To lastIndex
            target(i) = CType(source(i).Clone(), BoundaryCalculator.LookType)
        Next i

    End Sub

    ''' <summary>
    ''' Reshapes each clone for one boundary computation: AlternativeHypo becomes
    ''' ConstantHashValue(2), Sides ConstantKeyValue(0), and TestAlpha is divided by divisor, so
    ''' 0.05 over a divisor of 4 gives 0.0125. The hold fields are left untouched, which lets the
    ''' caller restore the originals after cloning back.
    ''' </summary>
    Private Sub PrepareEfficacyLooks(ByVal lastIndex As Integer, ByVal divisor As Double, ByRef source() As BoundaryCalculator.LookType, ByRef target() As BoundaryCalculator.LookType)

        Dim i As Integer

        For i = 0 To lastIndex
            target(i) = CType(source(i).Clone(), BoundaryCalculator.LookType)
            target(i).AlternativeHypo = ConstantHashValue(2)
            target(i).Sides = ConstantKeyValue(0)
            target(i).TestAlpha = target(i).TestAlpha / divisor
        Next i

    End Sub

    ''' <summary>
    ''' Applies the same reshaping as PrepareEfficacyLooks, then replaces the efficacy function with
    ''' a clone of the harm function, so routines that work on BoundaryEfficacySpending compute the
    ''' harm boundary; these clones no longer carry the efficacy function.
    ''' </summary>
    Private Sub PrepareHarmLooks(ByVal lastIndex As Integer, ByVal divisor As Double, ByRef source() As BoundaryCalculator.LookType, ByRef target() As BoundaryCalculator.LookType)

        Dim i As Integer

        For i = 0 To lastIndex
            target(i) = CType(source(i).Clone(), BoundaryCalculator.LookType)
            target(i).AlternativeHypo = ConstantHashValue(2)
            target(i).Sides = ConstantKeyValue(0)
            target(i).TestAlpha = target(i).TestAlpha / divisor
            target(i).BoundaryEfficacySpending = CType(target(i).BoundaryHarmSpending.Clone(), BoundaryCalculator.SpendingFnType)
        Next i

    End Sub

    ''' <summary>
    ''' TestAlpha is set from TestBeta over divisor rather than from TestAlpha, and the futility
    ''' function moves into the efficacy slot, so the futility clones run at the beta level; with
    ''' TestBeta 0.2 and divisor 2 the clone's TestAlpha is 0.1.
    ''' </summary>
    Private Sub PrepareFutilityLooks(ByVal lastIndex As Integer, ByVal divisor As Double, ByRef source() As BoundaryCalculator.LookType, ByRef target() As BoundaryCalculator.LookType)

        Dim i As Integer

        For i = 0 To lastIndex
            target(i) = CType(source(i).Clone(), BoundaryCalculator.LookType)
            target(i).TestAlpha = target(i).TestBeta / divisor
            target(i).AlternativeHypo = ConstantHashValue(2)
            target(i).Sides = ConstantKeyValue(0)
            target(i).BoundaryEfficacySpending = CType(target(i).BoundaryFutilityEfficacySpending.Clone(), BoundaryCalculator.SpendingFnType)
        Next i

    End Sub

    ''' <summary>
    ''' Like PrepareFutilityLooks but moves the futility-harm function into the efficacy slot, and
    ''' again takes the level from TestBeta over divisor.
    ''' </summary>
    Private Sub PrepareFutilityHarmLooks(ByVal lastIndex As Integer, ByVal divisor As Double, ByRef source() As BoundaryCalculator.LookType, ByRef target() As BoundaryCalculator.LookType)

        Dim i As Integer

        For i = 0 To lastIndex
            target(i) = CType(source(i).Clone(), BoundaryCalculator.LookType)
            target(i).AlternativeHypo = ConstantHashValue(2)
            target(i).Sides = ConstantKeyValue(0)
            target(i).TestAlpha = target(i).TestBeta / divisor
            target(i).BoundaryEfficacySpending = CType(target(i).BoundaryFutilityHarmSpending.Clone(), BoundaryCalculator.SpendingFnType)
        Next i

    End Sub

    ''' <summary>
    ''' Sums sigma1²/n1 and sigma2²/n2: sigma1 2 with n1 10 and sigma2 3 with n2 9 give 0.4 + 1.0 =
    ''' 1.4. Only a sum above ConstantKeyValue(5) is replaced by ConstantKeyValue(0) divided by the
    ''' sum; otherwise the sum itself is returned. A zero n1 or n2 makes the sum infinite or NaN
    ''' under Double arithmetic instead of throwing.
    ''' </summary>
    Private Function InformationValue(ByVal sigma1 As Double, ByVal sigma2 As Double, ByVal n1 As Double, ByVal n2 As Double) As Double

        Dim variance As Double

        variance = sigma1 * sigma1 / n1 + sigma2 * sigma2 / n2
        If variance > ConstantKeyValue(5) Then variance = ConstantKeyValue(0) / variance
        InformationValue = variance

    End Function

    ''' <summary>
    ''' Calls khp once per section for the design: section 0 for designs 1, 2, 4, 5, 7 and 8; for
    ''' designs 3, 6 and 9, sections 1, ConstantHashValue(2) and ConstantHashValue(12) when
    ''' boundaryOption is 0, otherwise section 1 only. Any other design writes nothing.
    ''' </summary>
    Private Sub WriteAlphaSpendingReports(ByRef row As Integer, ByRef numStages As Integer, ByRef looks() As BoundaryCalculator.LookType, ByRef resultIndex As Integer, ByRef boundaryOption As Integer, ByRef testAlpha As Double, ByRef zFormat As String, ByRef powerFormat As String, ByRef boundFormat As String, ByRef meanFormat As String, ByRef timeFormat As String, ByRef panelObjects() As Object, ByRef rulers() As PassStructures.RulerType, ByRef header As PassStructures.HeType)

        Dim section As Integer

        Select Case looks(0).GSDesign
            Case 1
                section = 0
                khp(section, row, numStages, looks, resultIndex, boundaryOption, testAlpha, zFormat, powerFormat, boundFormat, meanFormat, timeFormat, panelObjects, rulers, header)

            Case 2
                section = 0
                khp(section, row, numStages, looks, resultIndex, boundaryOption, testAlpha, zFormat, powerFormat, boundFormat, meanFormat, timeFormat, panelObjects, rulers, header)

            Case 3
                If boundaryOption = 0 Then
                    section = 1
                    khp(section, row, numStages, looks, resultIndex, boundaryOption, testAlpha, zFormat, powerFormat, boundFormat, meanFormat, timeFormat, panelObjects, rulers, header)
                    section = ConstantHashValue(2)
                    khp(section, row, numStages, looks, resultIndex, boundaryOption, testAlpha, zFormat, powerFormat, boundFormat, meanFormat, timeFormat, panelObjects, rulers, header)
                    section = ConstantHashValue(12)
                    khp(section, row, numStages, looks, resultIndex, boundaryOption, testAlpha, zFormat, powerFormat, boundFormat, meanFormat, timeFormat, panelObjects, rulers, header)
                Else
                    section = 1
                    khp(section, row, numStages, looks, resultIndex, boundaryOption, testAlpha, zFormat, powerFormat, boundFormat, meanFormat, timeFormat, panelObjects, rulers, header)
                End If

            Case 4
                section = 0
                khp(section, row, numStages, looks, resultIndex, boundaryOption, testAlpha, zFormat, powerFormat, boundFormat, meanFormat, timeFormat, panelObjects, rulers, header)

            Case 5
                section = 0
                khp(section, row, numStages, looks, resultIndex, boundaryOption, testAlpha, zFormat, powerFormat, boundFormat, meanFormat, timeFormat, panelObjects, rulers, header)

            Case 6
                If boundaryOption = 0 Then
                    section = 1
                    khp(section, row, numStages, looks, resultIndex, boundaryOption, testAlpha, zFormat, powerFormat, boundFormat, meanFormat, timeFormat, panelObjects, rulers, header)
                    section = ConstantHashValue(2)
                    khp(section, row, numStages, looks, resultIndex, boundaryOption, testAlpha, zFormat, powerFormat, boundFormat, meanFormat, timeFormat, panelObjects, rulers, header)
                    section = ConstantHashValue(12)
                    khp(section, row, numStages, looks, resultIndex, boundaryOption, testAlpha, zFormat, powerFormat, boundFormat, meanFormat, timeFormat, panelObjects, rulers, header)
                Else
                    section = 1
                    khp(section, row, numStages, looks, resultIndex, boundaryOption, testAlpha, zFormat, powerFormat, boundFormat, meanFormat, timeFormat, panelObjects, rulers, header)
                End If

            Case 7
                section = 0
                khp(section, row, numStages, looks, resultIndex, boundaryOption, testAlpha, zFormat, powerFormat, boundFormat, meanFormat, timeFormat, panelObjects, rulers, header)

            Case 8
                section = 0
                khp(section, row, numStages, looks, resultIndex, boundaryOption, testAlpha, zFormat, powerFormat, boundFormat, meanFormat, timeFormat, panelObjects, rulers, header)

            Case 9
                If boundaryOption = 0 Then
                    section = 1
                    khp(section, row, numStages, looks, resultIndex, boundaryOption, testAlpha, zFormat, powerFormat, boundFormat, meanFormat, timeFormat, panelObjects, rulers, header)
                    section = ConstantHashValue(2)
                    khp(section, row, numStages, looks, resultIndex, boundaryOption, testAlpha, zFormat, powerFormat, boundFormat, meanFormat, timeFormat, panelObjects, rulers, header)
                    section = ConstantHashValue(12)
                    khp(section, row, numStages, looks, resultIndex, boundaryOption, testAlpha, zFormat, powerFormat, boundFormat, meanFormat, timeFormat, panelObjects, rulers, header)
                Else
                    section = 1
                    khp(section, row, numStages, looks, resultIndex, boundaryOption, testAlpha, zFormat, powerFormat, boundFormat, meanFormat, timeFormat, panelObjects, rulers, header)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Mirrors WriteAlphaSpendingReports with khr and testBeta, except that designs 3, 6 and 9 with
    ''' boundaryOption 0 write only sections 1 and ConstantHashValue(2).
    ''' </summary>
    Private Sub WriteBetaSpendingReports(ByRef row As Integer, ByRef numStages As Integer, ByRef looks() As BoundaryCalculator.LookType, ByRef resultIndex As Integer, ByRef boundaryOption As Integer, ByRef testBeta As Double, ByRef zFormat As String, ByRef powerFormat As String, ByRef boundFormat As String, ByRef meanFormat As String, ByRef timeFormat As String, ByRef panelObjects() As Object, ByRef rulers() As PassStructures.RulerType, ByRef header As PassStructures.HeType)

        Dim section As Integer

        Select Case looks(0).GSDesign
            Case 1
                section = 0
                khr(section, row, numStages, looks, resultIndex, boundaryOption, testBeta, zFormat, powerFormat, boundFormat, meanFormat, timeFormat, panelObjects, rulers, header)

            Case 2
                section = 0
                khr(section, row, numStages, looks, resultIndex, boundaryOption, testBeta, zFormat, powerFormat, boundFormat, meanFormat, timeFormat, panelObjects, rulers, header)

            Case 3
                If boundaryOption = 0 Then
                    section = 1
                    khr(section, row, numStages, looks, resultIndex, boundaryOption, testBeta, zFormat, powerFormat, boundFormat, meanFormat, timeFormat, panelObjects, rulers, header)
                    section = ConstantHashValue(2)
                    khr(section, row, numStages, looks, resultIndex, boundaryOption, testBeta, zFormat, powerFormat, boundFormat, meanFormat, timeFormat, panelObjects, rulers, header)
                Else
                    section = 1
                    khr(section, row, numStages, looks, resultIndex, boundaryOption, testBeta, zFormat, powerFormat, boundFormat, meanFormat, timeFormat, panelObjects, rulers, header)
                End If

            Case 4
                section = 0
                khr(section, row, numStages, looks, resultIndex, boundaryOption, testBeta, zFormat, powerFormat, boundFormat, meanFormat, timeFormat, panelObjects, rulers, header)

            Case 5
                section = 0
                khr(section, row, numStages, looks, resultIndex, boundaryOption, testBeta, zFormat, powerFormat, boundFormat, meanFormat, timeFormat, panelObjects, rulers, header)

            Case 6
                If boundaryOption = 0 Then
                    section = 1
                    khr(section, row, numStages, looks, resultIndex, boundaryOption, testBeta, zFormat, powerFormat, boundFormat, meanFormat, timeFormat, panelObjects, rulers, header)
                    section = ConstantHashValue(2)
                    khr(section, row, numStages, looks, resultIndex, boundaryOption, testBeta, zFormat, powerFormat, boundFormat, meanFormat, timeFormat, panelObjects, rulers, header)
                Else
                    section = 1
                    khr(section, row, numStages, looks, resultIndex, boundaryOption, testBeta, zFormat, powerFormat, boundFormat, meanFormat, timeFormat, panelObjects, rulers, header)
                End If

            Case 7
                section = 0
                khr(section, row, numStages, looks, resultIndex, boundaryOption, testBeta, zFormat, powerFormat, boundFormat, meanFormat, timeFormat, panelObjects, rulers, header)

            Case 8
                section = 0
                khr(section, row, numStages, looks, resultIndex, boundaryOption, testBeta, zFormat, powerFormat, boundFormat, meanFormat, timeFormat, panelObjects, rulers, header)

            Case 9
                If boundaryOption = 0 Then
                    section = 1
                    khr(section, row, numStages, looks, resultIndex, boundaryOption, testBeta, zFormat, powerFormat, boundFormat, meanFormat, timeFormat, panelObjects, rulers, header)
                    section = ConstantHashValue(2)
                    khr(section, row, numStages, looks, resultIndex, boundaryOption, testBeta, zFormat, powerFormat, boundFormat, meanFormat, timeFormat, panelObjects, rulers, header)
                Else
                    section = 1
                    khr(section, row, numStages, looks, resultIndex, boundaryOption, testBeta, zFormat, powerFormat, boundFormat, meanFormat, timeFormat, panelObjects, rulers, header)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Writes one summary table with a row per stage from 1 to numStages and a column layout chosen
    ''' by looks(0).GSDesign. resultMode 0 prints a heading built around the margin and any other
    ''' mode the two means and their delta. With numStages below 1 no heading or rows are written,
    ''' but the footers and FinishReportTable still run.
    ''' </summary>
    Private Sub WriteSummaryReport(ByRef resultMode As Integer, ByRef row As Integer, ByRef numStages As Integer, ByRef looks() As BoundaryCalculator.LookType, ByRef resultIndex As Integer, ByRef result1 As Double, ByRef result2 As Double, ByRef footerValue1 As Double, ByRef footerValue2 As Double, ByRef simulationCount As Integer, ByRef seed As Double, ByRef useSeed As Boolean, ByRef panel As PASS_2025.PanelFrm, ByRef meanData As BoundaryCalculator.GSMeanType, ByRef outputType As Integer, ByRef missingValue As Double, ByRef boundFormat As String, ByRef infoFormat As String, ByRef probFormat As String, ByRef countFormat As String, ByRef results(,) As Object, ByRef rulers() As PassStructures.RulerType, ByRef header As PassStructures.HeType)

        ' deltaIndex stays 1, the only Del entry the main routine fills.
        Dim deltaIndex As Integer = 1
        Dim headerWritten As Integer = 0
        Dim stage As Integer

        ' resultIndex is the caller's variable: it is reset to 0 here and ends equal to the number
        ' of rows written.
        resultIndex = 0
        For stage = 1 To numStages
            ' The heading block runs only on the first stage: headerWritten becomes 1 there and
            ' resultIndex reaches 1 before the next iteration, so neither half of the Or holds
            ' again.
            If resultIndex = 0 Or headerWritten = 0 Then
                headerWritten = 1
                If resultMode = 0 Then
                    If looks(0).AlternativeHypo = 1 Then
                        ArgumentPacker.SetReportTitle(StringTable.GetString(1261312), 0, header)
                    Else
                        ArgumentPacker.SetReportTitle(StringTable.GetString(1252859), 0, header)
                    End If
                Else
                    ' Outside mode 0 the title shows the delta of looks(row), not looks(0), so row
                    ' must be a valid index into looks.
                    ArgumentPacker.SetReportTitle(StringTable.GetString(1252912) & CStr(looks(row).Del(deltaIndex).Delta), 0, header)
                End If
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1252987), 0, TextFormatter.FormatValue(simulationCount, 0), 0, header, ConstantHashValue(12))
                ArgumentPacker.AddSubheading1Indexed(PseudoRandom.FormatValueLine(seed, useSeed, StringTable.GetString(1252241)), ConstantHashValue(2), header, ConstantHashValue(12))
                BoundaryCalculator.ValidateLookupBindings(looks(0), header)
                BoundaryCalculator.ValidateLookupDesign(outputType, looks(0), header)
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1252225), 0, looks(0).AltHypoStr, 0, header, ConstantHashValue(12))
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1253067), 0, looks(0).NoninferiorityMargin, 0, header, ConstantHashValue(12))
                If resultMode = 0 Then
                    If looks(0).AlternativeHypo = 1 Then
                        ' In mode 0 the mean line combines SecondMoment and the margin: for
                        ' AlternativeHypo 1 it ends with SecondMoment minus the margin, otherwise
                        ' plus, so 10 and 2 give 8 or 12. The margin line a few lines down repeats
                        ' the choice, showing the margin negated for hypothesis 1.
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1252306), 0, CStr(looks(0).Del(deltaIndex).SecondMoment) & StringTable.GetString(1250606) & CStr(looks(0).Del(deltaIndex).SecondMoment) & StringTable.GetString(1250585) & CStr(looks(0).NoninferiorityMargin) & StringTable.GetString(1271027) & CStr(looks(0).Del(deltaIndex).SecondMoment - looks(0).NoninferiorityMargin), 0, header, ConstantHashValue(12))
                    Else
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1252306), 0, CStr(looks(0).Del(deltaIndex).SecondMoment) & StringTable.GetString(1271108) & CStr(looks(0).Del(deltaIndex).SecondMoment) & StringTable.GetString(1271231) & CStr(looks(0).NoninferiorityMargin) & StringTable.GetString(1271027) & CStr(looks(0).Del(deltaIndex).SecondMoment + looks(0).NoninferiorityMargin), 0, header, ConstantHashValue(12))
                    End If
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1271668), 0, looks(0).Del(deltaIndex).SecondMoment, 0, header, ConstantHashValue(12))
                    If looks(0).AlternativeHypo = 1 Then
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1274530), 0, StringTable.GetString(1265091) & CStr(-looks(0).NoninferiorityMargin), 0, header, ConstantHashValue(12))
                    Else
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1274530), 0, StringTable.GetString(1265182) & CStr(looks(0).NoninferiorityMargin), 0, header, ConstantHashValue(12))
                    End If
                Else
                    ' Outside mode 0 the heading shows the two design means and their delta as
                    ' stored in Del(1) by the main routine.
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1252306), 0, looks(0).Del(deltaIndex).FirstMoment, 0, header, ConstantHashValue(12))
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1271668), 0, looks(0).Del(deltaIndex).SecondMoment, 0, header, ConstantHashValue(12))
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1274530), 0, looks(0).Del(deltaIndex).Delta, 0, header, ConstantHashValue(12))
                End If
                ' Both sigmas come from meanData rather than looks, so they show what the main
                ' routine wrote into Sigma1(0) and Sigma2(0).
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1263960), 0, meanData.Sigma1(0), 0, header, ConstantHashValue(12))
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1267847), 0, meanData.Sigma2(0), 0, header, ConstantHashValue(12))

                ' The column titles must match the packer used per row below: five columns for
                ' design 1, seven for designs 2, 3, 4 and 7, and eleven for designs 5, 6, 8 and 9.
                ' Changing one without the other misaligns the table.
                Select Case looks(0).GSDesign
                    Case 1
                        ArgumentPacker.AddColumnTitlesFive("", 0, "", 0, "", 0, StringTable.GetString(1267939), 0, StringTable.GetString(1268024), 0, header)
                        ArgumentPacker.AddColumnTitlesFive(StringTable.GetString(1267995), 0, StringTable.GetString(1267971), 0, StringTable.GetString(1268081), 0, StringTable.GetString(1268024), 0, StringTable.GetString(1267609), 0, header)
                    Case 2, 3
                        ' For design value ConstantHashValue(2) this sets looks(0).AlternativeHypo
                        ' in the caller's array, and later readers of looks(0), including the next
                        ' WriteSummaryReport call, see the new value; ConstantHashValue(15) and
                        ' ConstantHashValue(24) do the same below.
                        If looks(0).GSDesign = ConstantHashValue(2) Then
                            looks(0).AlternativeHypo = ConstantHashValue(2)
                        End If
                        ArgumentPacker.AddColumnTitlesFive("", 0, "", 0, "", 0, StringTable.GetString(1265671), 0, StringTable.GetString(1265758), 0, header)
                        ArgumentPacker.AddColumnTitlesSeven(StringTable.GetString(1267995), 0, StringTable.GetString(1267971), 0, StringTable.GetString(1268081), 0, StringTable.GetString(1268024), 0, StringTable.GetString(1267609), 0, StringTable.GetString(1268024), 0, StringTable.GetString(1267609), 0, header)
                    Case 4
                        ArgumentPacker.AddColumnTitlesFive("", 0, "", 0, "", 0, StringTable.GetString(1265813), 0, StringTable.GetString(1287628), 0, header)
                        ArgumentPacker.AddColumnTitlesSeven(StringTable.GetString(1267995), 0, StringTable.GetString(1267971), 0, StringTable.GetString(1268081), 0, StringTable.GetString(1268024), 0, StringTable.GetString(1267609), 0, StringTable.GetString(1268024), 0, StringTable.GetString(1267609), 0, header)
                    Case 5, 6
                        If looks(0).GSDesign = ConstantHashValue(15) Then
                            looks(0).AlternativeHypo = ConstantHashValue(2)
                        End If
                        ' Both title rows here depend on AlternativeHypo after any override just
                        ' above, so that override must stay before this test.
                        If looks(0).AlternativeHypo = ConstantHashValue(2) Then
                            ArgumentPacker.AddColumnTitlesEight("", 0, "", 0, "", 0, StringTable.GetString(1286517), 0, "", 0, "", 0, "", 0, StringTable.GetString(1286549), 0, header)
                        Else
                            ArgumentPacker.AddColumnTitlesEight("", 0, "", 0, "", 0, StringTable.GetString(1286638), 0, "", 0, "", 0, "", 0, StringTable.GetString(1286813), 0, header)
                        End If
                        ArgumentPacker.AddColumnTitlesTen("", 0, "", 0, "", 0, StringTable.GetString(1265671), 0, "", 0, StringTable.GetString(1281778), 0, "", 0, StringTable.GetString(1281866), 0, "", 0, StringTable.GetString(1281983), 0, header)
                        ArgumentPacker.AddColumnTitlesEleven(StringTable.GetString(1267995), 0, StringTable.GetString(1267971), 0, StringTable.GetString(1268081), 0, StringTable.GetString(1281995), 0, StringTable.GetString(1280105), 0, StringTable.GetString(1281995), 0, StringTable.GetString(1280105), 0, StringTable.GetString(1281995), 0, StringTable.GetString(1280105), 0, StringTable.GetString(1281995), 0, StringTable.GetString(1280105), 0, header)
                    Case 7
                        ArgumentPacker.AddColumnTitlesFive("", 0, "", 0, "", 0, StringTable.GetString(1265813), 0, StringTable.GetString(1287628), 0, header)
                        ArgumentPacker.AddColumnTitlesSeven(StringTable.GetString(1267995), 0, StringTable.GetString(1267971), 0, StringTable.GetString(1268081), 0, StringTable.GetString(1268024), 0, StringTable.GetString(1267609), 0, StringTable.GetString(1268024), 0, StringTable.GetString(1267609), 0, header)
                    Case 8, 9
                        If looks(0).GSDesign = ConstantHashValue(24) Then
                            looks(0).AlternativeHypo = ConstantHashValue(2)
                        End If
                        If looks(0).AlternativeHypo = ConstantHashValue(2) Then
                            ArgumentPacker.AddColumnTitlesEight("", 0, "", 0, "", 0, StringTable.GetString(1286517), 0, "", 0, "", 0, "", 0, StringTable.GetString(1286549), 0, header)
                        Else
                            ArgumentPacker.AddColumnTitlesEight("", 0, "", 0, "", 0, StringTable.GetString(1286638), 0, "", 0, "", 0, "", 0, StringTable.GetString(1286813), 0, header)
                        End If
                        ArgumentPacker.AddColumnTitlesTen("", 0, "", 0, "", 0, StringTable.GetString(1265671), 0, "", 0, StringTable.GetString(1281778), 0, "", 0, StringTable.GetString(1281866), 0, "", 0, StringTable.GetString(1281983), 0, header)
                        ArgumentPacker.AddColumnTitlesEleven(StringTable.GetString(1267995), 0, StringTable.GetString(1267971), 0, StringTable.GetString(1268081), 0, StringTable.GetString(1281995), 0, StringTable.GetString(1280105), 0, StringTable.GetString(1281995), 0, StringTable.GetString(1280105), 0, StringTable.GetString(1281995), 0, StringTable.GetString(1280105), 0, StringTable.GetString(1281995), 0, StringTable.GetString(1280105), 0, header)
                End Select
            End If

            ' Each row packs results(stage, 0) onward, with the column indices after 1 going
            ' through ConstantHashValue, so the table passed in must have been filled with the
            ' same layout for rows 1 to numStages.
            resultIndex = resultIndex + 1
            Select Case looks(0).GSDesign
                Case 1
                    ArgumentPacker.PackConvertedFive(results(stage, 0), 0, results(stage, 1), 0, results(stage, ConstantHashValue(2)), 0, results(stage, ConstantHashValue(7)), 0, results(stage, ConstantHashValue(15)), 0, header, "", 0)
                Case 2, 3
                    ArgumentPacker.PackConvertedSeven(results(stage, 0), 0, results(stage, 1), 0, results(stage, ConstantHashValue(2)), 0, results(stage, ConstantHashValue(7)), 0, results(stage, ConstantHashValue(15)), 0, results(stage, ConstantHashValue(8)), 0, results(stage, ConstantHashValue(6)), 0, header, "", 0)
                Case 4
                    ArgumentPacker.PackConvertedSeven(results(stage, 0), 0, results(stage, 1), 0, results(stage, ConstantHashValue(2)), 0, results(stage, ConstantHashValue(7)), 0, results(stage, ConstantHashValue(15)), 0, results(stage, ConstantHashValue(8)), 0, results(stage, ConstantHashValue(6)), 0, header, "", 0)
                Case 5, 6
                    ArgumentPacker.PackConvertedEleven(results(stage, 0), 0, results(stage, 1), 0, results(stage, ConstantHashValue(2)), 0, results(stage, ConstantHashValue(7)), 0, results(stage, ConstantHashValue(15)), 0, results(stage, ConstantHashValue(8)), 0, results(stage, ConstantHashValue(6)), 0, results(stage, ConstantHashValue(24)), 0, results(stage, ConstantHashValue(25)), 0, results(stage, ConstantHashValue(4)), 0, results(stage, ConstantHashValue(3)), 0, header, "", 0)
                Case 7
                    ArgumentPacker.PackConvertedSeven(results(stage, 0), 0, results(stage, 1), 0, results(stage, ConstantHashValue(2)), 0, results(stage, ConstantHashValue(7)), 0, results(stage, ConstantHashValue(15)), 0, results(stage, ConstantHashValue(8)), 0, results(stage, ConstantHashValue(6)), 0, header, "", 0)
                Case 8, 9
                    ArgumentPacker.PackConvertedEleven(results(stage, 0), 0, results(stage, 1), 0, results(stage, ConstantHashValue(2)), 0, results(stage, ConstantHashValue(7)), 0, results(stage, ConstantHashValue(15)), 0, results(stage, ConstantHashValue(8)), 0, results(stage, ConstantHashValue(6)), 0, results(stage, ConstantHashValue(24)), 0, results(stage, ConstantHashValue(25)), 0, results(stage, ConstantHashValue(4)), 0, results(stage, ConstantHashValue(3)), 0, header, "", 0)
            End Select
        Next stage

        ArgumentPacker.AddFooter1Indexed(StringTable.GetString(1286035), 0, header, 0)
        ' outputType 1 prints two fixed notes; any other value appends the two footer values to
        ' their captions with CStr, which uses the current culture.
        If outputType = 1 Then
            ArgumentPacker.AddFooter1Indexed("", 0, header, 0)
            ArgumentPacker.AddFooter1Indexed(StringTable.GetString(1284129), 0, header, 0)
            ArgumentPacker.AddFooter1Indexed(StringTable.GetString(1284173), 0, header, 0)
        Else
            ArgumentPacker.AddFooter1Indexed("", 0, header, 0)
            ArgumentPacker.AddFooter1Indexed(StringTable.GetString(1284313) & CStr(footerValue1), 0, header, 0)
            ArgumentPacker.AddFooter1Indexed(StringTable.GetString(1284397) & CStr(footerValue2), 0, header, 0)
        End If
        ArgumentPacker.FinishReportTable(header, 1, -1, "", "", 0, PASS_2025.Enums._Precision.Zero, ConstantSingleValue(0), ConstantSingleValue(1), ConstantSingleValue(2), 1, ConstantSingleValue(2), ConstantSingleValue(2), ConstantSingleValue(2), ConstantSingleValue(2), ConstantSingleValue(1), ConstantSingleValue(1), ConstantSingleValue(1), ConstantSingleValue(2), ConstantSingleValue(2))

    End Sub

    ''' <summary>
    ''' Returns an empty string while count is at most limit, and the value formatted with format
    ''' once count is above limit and value differs from ConstantKeyValue(9). When count is above
    ''' limit and value equals ConstantKeyValue(9), neither branch assigns, so the function returns
    ''' Nothing, the default for String.
    ''' </summary>
    Private Function FormatAboveLimit(ByRef count As Integer, ByRef limit As Integer, ByRef value As Double, ByRef format As String) As String

        If count <= limit Then
            FormatAboveLimit = ""
        ElseIf value <> ConstantKeyValue(9) Then
            FormatAboveLimit = TextFormatter.FormatWithPattern(value, format)
        End If

    End Function

    ''' <summary>
    ''' Sets LineUpDown flags from the design and alternative: hypotheses 1 and ConstantHashValue(2)
    ''' give opposite flags on the same slots, designs 2, 5 and 8 set fixed flags whatever the
    ''' hypothesis, and any other hypothesis in the remaining designs leaves the flags untouched.
    ''' Designs 1 to 6 always set slot ConstantHashValue(2), while designs 7 to 9 start at slot
    ''' ConstantHashValue(7).
    ''' </summary>
    Private Sub SetLineDirections(ByRef parms As ChartModel.SpInParmsType, ByRef looks() As BoundaryCalculator.LookType)

        Dim gsp As ChartRenderer.SPL_GSType = parms.GSParms

        Select Case looks(0).GSDesign

            Case 1
                If looks(0).AlternativeHypo = 1 Then
                    gsp.LineUpDown(ConstantHashValue(2)) = 0
                ElseIf looks(0).AlternativeHypo = ConstantHashValue(2) Then
                    gsp.LineUpDown(ConstantHashValue(2)) = 1
                End If

            Case 2
                gsp.LineUpDown(ConstantHashValue(2)) = 1
                gsp.LineUpDown(ConstantHashValue(12)) = 0

            Case 3
                If looks(0).AlternativeHypo = 1 Then
                    gsp.LineUpDown(ConstantHashValue(2)) = 0
                    gsp.LineUpDown(ConstantHashValue(12)) = 1
                ElseIf looks(0).AlternativeHypo = ConstantHashValue(2) Then
                    gsp.LineUpDown(ConstantHashValue(2)) = 1
                    gsp.LineUpDown(ConstantHashValue(12)) = 0
                End If

            Case 4
                If looks(0).AlternativeHypo = 1 Then
                    gsp.LineUpDown(ConstantHashValue(2)) = 0
                    gsp.LineUpDown(ConstantHashValue(7)) = 1
                ElseIf looks(0).AlternativeHypo = ConstantHashValue(2) Then
                    gsp.LineUpDown(ConstantHashValue(2)) = 1
                    gsp.LineUpDown(ConstantHashValue(7)) = 0
                End If

            Case 5
                gsp.LineUpDown(ConstantHashValue(2)) = 1
                gsp.LineUpDown(ConstantHashValue(7)) = 0
                gsp.LineUpDown(ConstantHashValue(12)) = 0
                gsp.LineUpDown(ConstantHashValue(15)) = 1

            Case 6
                If looks(0).AlternativeHypo = 1 Then
                    gsp.LineUpDown(ConstantHashValue(2)) = 0
                    gsp.LineUpDown(ConstantHashValue(15)) = 0
                    gsp.LineUpDown(ConstantHashValue(7)) = 1
                    gsp.LineUpDown(ConstantHashValue(12)) = 1
                ElseIf looks(0).AlternativeHypo = ConstantHashValue(2) Then
                    gsp.LineUpDown(ConstantHashValue(2)) = 1
                    gsp.LineUpDown(ConstantHashValue(15)) = 1
                    gsp.LineUpDown(ConstantHashValue(7)) = 0
                    gsp.LineUpDown(ConstantHashValue(12)) = 0
                End If

            Case 7
                If looks(0).AlternativeHypo = 1 Then
                    gsp.LineUpDown(ConstantHashValue(7)) = 1
                ElseIf looks(0).AlternativeHypo = ConstantHashValue(2) Then
                    gsp.LineUpDown(ConstantHashValue(7)) = 0
                End If

            Case 8
                gsp.LineUpDown(ConstantHashValue(7)) = 0
                gsp.LineUpDown(ConstantHashValue(15)) = 1

            Case 9
                If looks(0).AlternativeHypo = 1 Then
                    gsp.LineUpDown(ConstantHashValue(7)) = 1
                    gsp.LineUpDown(ConstantHashValue(15)) = 0
                ElseIf looks(0).AlternativeHypo = ConstantHashValue(2) Then
                    gsp.LineUpDown(ConstantHashValue(7)) = 0
                    gsp.LineUpDown(ConstantHashValue(15)) = 1
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Copies the design-level scalars and the four spending functions from source to target, then
    ''' calls AllocateSpendingArrays on all eight functions.
    ''' </summary>
    Private Sub CopyLookSettings(ByRef source As BoundaryCalculator.LookType, ByRef target As BoundaryCalculator.LookType)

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
        ' NumStages is copied before these calls, so both looks are allocated with the same stage
        ' count; the main routine later re-dimensions NominalLevel and LowBoundZ of looks(0)
        ' again.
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
