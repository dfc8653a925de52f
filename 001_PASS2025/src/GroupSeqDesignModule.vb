Imports System.Math
Imports PASS_2025.ConstantTable2

Partial Module GroupSeqDesignModule

    ''' <summary>
    ''' Runs one full means design. It reads panel settings into looks(0), loads spending functions,
    ''' computes boundaries for the chosen design, finds design and actual power, solves sample
    ''' sizes and writes the reports. Outputs come back through the ByRef arguments. It exits early
    ''' when errorMessage is set or the proportion list is rejected, and in search mode unless
    ''' design power clears the target.
    ''' </summary>
    Private Sub RunMeansDesign(ByRef searchType As Integer, ByRef targetPower As Double, ByRef searchTarget As Integer, ByRef solveFor As Integer, ByRef mean1 As Double, ByRef mean2 As Double, ByRef sigma1 As Double, ByRef sigma2 As Double, ByRef alpha As Double, ByRef n1 As Double, ByRef n2 As Double, ByRef actualPowerA As Double, ByRef actualPowerB As Double, ByRef designPowerA As Double, ByRef designPowerB As Double, ByRef designPower As Double, ByRef actualPower As Double, ByRef infinityValue As Double, ByRef decimals As Double, ByRef meanValue As Double, ByRef looks() As BoundaryCalculator.LookType, ByRef lookCount As Integer, ByRef startIndex As Integer, ByRef lookNo As Integer, ByRef endIndex As Integer, ByRef numSims As Integer, ByRef seedValue As Double, ByRef useSeed As Boolean, ByRef overlapCounts() As Integer, ByRef plotCounts() As Integer, ByRef errorMessage As String, ByRef spendSides As Integer, ByRef showSummary As Integer, ByRef showBoundaries As Integer, ByRef showDetails As Integer, ByRef showPlotsA As Integer, ByRef showPlotsB As Integer, ByRef panelObjects() As PassStructures.PanelObjType, ByRef reportItems() As Object, ByRef plotSection As Integer, ByRef sampleSizeResult As Integer, ByRef sectionList() As PassStructures.SectionListType, ByRef boundaryScale As Integer, ByRef powerOption As Integer, ByRef alphaFormat As String, ByRef nFormat As String, ByRef zFormat As String, ByRef powerFormat As String, ByRef meanFormat As String, ByRef sigmaFormat As String, ByRef probFormat As String, ByRef deltaFormat As String, ByRef infoFormat As String, ByRef betaFormat As String, ByRef testAlpha As Double, ByRef testBeta As Double, ByRef plotTitles() As String, ByRef subjects() As BoundaryCalculator.GSSubjectType, ByRef groupSeq As BoundaryCalculator.GroupSequentialType, ByRef meanSettings As BoundaryCalculator.GSMeanType, ByRef rulers() As PassStructures.RulerType, ByRef panel As PASS_2025.PanelFrm, ByRef header As PassStructures.HeType)
        ' powerValue1 and powerValue2 receive the two power figures from each ComputePowerTable
        ' call. The A variants of designPower and actualPower are copied from powerValue1 and the
        ' B variants from powerValue2, so the order of these two outputs decides which figure
        ' powerOption picks.
        Dim powerValue1 As Double, powerValue2 As Double
        ' designTable and actualTable are filled by the design and actual ComputePowerTable calls
        ' and handed unchanged to the matching WritePowerReport call, which reads rows
        ' 1..lookCount from them. Every early Exit Sub comes before the actual-power call, so the
        ' report calls at the end are not reached with either table still unset.
        Dim designTable As Object(,), actualTable As Object(,)
        ' Each power call also returns two extra figures. The design pair goes to the design
        ' report and the actual pair to the actual report. WritePowerReport prints only
        ' extraValue1, and only in its footer when powerOption is not 1.
        Dim designExtra1 As Double, designExtra2 As Double, actualExtra1 As Double, actualExtra2 As Double
        ' infoOption keeps the raw panel entry and is not rounded by CInt like the other panel
        ' reads. If the stored value is fractional, such as 0.4, it matches neither the 0 nor the
        ' 1 branch below.
        Dim infoOption As Object
        ' stage and index are shared counters reused by many loops below. None of those loops
        ' reads either counter after it ends, so each loop depends only on its own bounds.
        Dim stage As Integer, index As Integer
        ' futilityAlpha is assigned only in design cases 3 to 8 and is passed only to the futility
        ' loaders. In cases 0 to 2 it keeps its default of 0, and no call reads it.
        Dim futilityAlpha As Double
        ' CInt rounds the panel value, and the result sets every stage array bound below.
        Dim numStages As Integer = CInt(panelObjects(ConstantHashValue(1637)).ValueArray(0))
        ' finalStage is zeroed again just before the power calls. It then travels ByRef through
        ' ComputePowerTable, ComputeSampleSizes and every report writer, so any of them can change
        ' the value the next one sees.
        Dim finalStage As Integer

        ' ReDim without Preserve drops whatever the caller passed in. Indexes run 0..numStages+1
        ' because the copy loops below go to lookCount + 1.
        ReDim looks(numStages + 1)
        ' infinityValue is fixed from ConstantKeyValue(20) and returned to the caller. Design
        ' cases 5 and 8 compare absolute futility bounds against it to leave unbounded stages out
        ' of the overlap count. It is also handed to the power calls, BuildPlotData and the
        ' summary, boundary, detail and power reports.
        infinityValue = ConstantKeyValue(20)
        ' The ten format patterns built here all follow one recipe: the stored panel choice
        ' combined with decimals. They are written back through ByRef, so the caller holds the
        ' same patterns the reports below use.
        sigmaFormat = TextFormatter.BuildNumberFormat(panelObjects(ConstantHashValue(1711)).ValueArray(0), decimals)
        zFormat = TextFormatter.BuildNumberFormat(panelObjects(ConstantHashValue(1712)).ValueArray(0), decimals)
        infoFormat = TextFormatter.BuildNumberFormat(panelObjects(ConstantHashValue(1709)).ValueArray(0), decimals)
        deltaFormat = TextFormatter.BuildNumberFormat(panelObjects(ConstantHashValue(1264)).ValueArray(0), decimals)
        nFormat = TextFormatter.BuildNumberFormat(panelObjects(ConstantHashValue(1713)).ValueArray(0), decimals)
        meanFormat = TextFormatter.BuildNumberFormat(panelObjects(ConstantHashValue(1714)).ValueArray(0), decimals)
        alphaFormat = TextFormatter.BuildNumberFormat(panelObjects(ConstantHashValue(1715)).ValueArray(0), decimals)
        probFormat = TextFormatter.BuildNumberFormat(panelObjects(ConstantHashValue(1718)).ValueArray(0), decimals)
        powerFormat = TextFormatter.BuildNumberFormat(panelObjects(ConstantHashValue(1716)).ValueArray(0), decimals)
        betaFormat = TextFormatter.BuildNumberFormat(panelObjects(ConstantHashValue(1717)).ValueArray(0), decimals)
        ' VarEstType is fixed at 1 on every run, whatever the panel holds, and this is the value
        ' later passed to ComputeInformation as varEstType.
        meanSettings.VarEstType = 1
        ' ZeroMethod and the zero value read next are stored only in meanSettings. meanSettings is
        ' passed on to both power calls and both power reports, so these two settings affect the
        ' power figures and the power tables but not the boundary computations in between.
        meanSettings.ZeroMethod = CInt(panelObjects(ConstantHashValue(1986)).ValueArray(0))
        ' The zero value is always stored as a non-negative number.
        meanSettings.ZeroValue = NumericHelpers.AbsoluteNumber(panelObjects(ConstantHashValue(1521)).ValueArray(0))
        ' boundaryScale is read once and rounded by CInt. It goes to every spending loader,
        ' decides in design case 2 whether the efficacy and harm bounds are negated, and sets how
        ' many plots the harm designs write. It is also handed to ComputeSampleSizes and returned
        ' to the caller.
        boundaryScale = CInt(panelObjects(ConstantHashValue(1652)).ValueArray(0))
        ' GSDesign is stored 1-based (panel index + 1). The Select Case blocks subtract 1 to get
        ' back to 0..8, but direct comparisons elsewhere, such as GSDesign = 2, use the 1-based
        ' value.
        looks(0).GSDesign = CInt(panelObjects(ConstantHashValue(1645)).ValueArray(0) + 1)
        ' The simulation count is rounded by CInt before the guard below. A panel value of 1.4
        ' becomes 1 and is replaced, while 1.6 becomes 2 and is kept.
        numSims = CInt(panelObjects(ConstantHashValue(1695)).ValueArray(0))
        ' Any count below 2, including 0 and negatives, is replaced by ConstantHashValue(541).
        If numSims < 2 Then
            numSims = ConstantHashValue(541)
        End If
        ' powerOption 0 makes the A figure of each power call become designPower and actualPower,
        ' and any other value selects the B figure. WritePowerReport also reads powerOption and
        ' uses its fixed footer text only for the value 1.
        powerOption = CInt(panelObjects(ConstantHashValue(1699)).ValueArray(0))
        ' Each show flag is tested only against zero at the end of the run. Any nonzero panel
        ' value, including a negative one, turns the matching report on.
        showSummary = CInt(panelObjects(ConstantHashValue(1703)).ValueArray(0))
        showBoundaries = CInt(panelObjects(ConstantHashValue(1704)).ValueArray(0))
        showDetails = CInt(panelObjects(ConstantHashValue(1705)).ValueArray(0))
        showPlotsA = CInt(panelObjects(ConstantHashValue(1706)).ValueArray(0))
        showPlotsB = CInt(panelObjects(ConstantHashValue(1707)).ValueArray(0))

        ' The nine designs fall into three groups. Cases 0, 3 and 6 read the hypothesis from panel
        ' 670 and spend on one side. Cases 1, 4 and 7 fix AlternativeHypo at 0. Cases 2, 5 and 8
        ' read it from panel 1649. Both later groups spend on two sides with AltHypoBasic at 0. A
        ' value outside 0..8 sets none of these fields.
        Select Case looks(0).GSDesign - 1
            Case 0
                ' Adding 1 turns the panel's zero-based choice into AlternativeHypo 1 or 2, the
                ' two one-sided values the label Select below handles. A panel value that yields
                ' anything else leaves Sides untouched and AltHypoStr unset by that Select.
                looks(0).AlternativeHypo = CInt(panelObjects(ConstantHashValue(670)).ValueArray(0) + 1)
                spendSides = 1
                ' Only the one-sided group copies the hypothesis into meanSettings.AltHypoBasic.
                ' The two-sided groups store 0 there even when AlternativeHypo itself comes from
                ' the panel, so the power routines that receive meanSettings see no direction for
                ' those designs.
                meanSettings.AltHypoBasic = looks(0).AlternativeHypo
            Case 1
                looks(0).AlternativeHypo = 0
                spendSides = 2
                meanSettings.AltHypoBasic = 0
            Case 2
                ' Designs with a separate harm boundary read their hypothesis from their own panel
                ' entry. The one-sided hypothesis control therefore has no effect on cases 2, 5
                ' and 8, and this entry has no effect on the other designs.
                looks(0).AlternativeHypo = CInt(panelObjects(ConstantHashValue(1649)).ValueArray(0) + 1)
                spendSides = 2
                meanSettings.AltHypoBasic = 0
            Case 3
                looks(0).AlternativeHypo = CInt(panelObjects(ConstantHashValue(670)).ValueArray(0) + 1)
                spendSides = 1
                meanSettings.AltHypoBasic = looks(0).AlternativeHypo
            Case 4
                looks(0).AlternativeHypo = 0
                spendSides = 2
                meanSettings.AltHypoBasic = 0
            Case 5
                looks(0).AlternativeHypo = CInt(panelObjects(ConstantHashValue(1649)).ValueArray(0) + 1)
                spendSides = 2
                meanSettings.AltHypoBasic = 0
            Case 6
                looks(0).AlternativeHypo = CInt(panelObjects(ConstantHashValue(670)).ValueArray(0) + 1)
                spendSides = 1
                meanSettings.AltHypoBasic = looks(0).AlternativeHypo
            Case 7
                looks(0).AlternativeHypo = 0
                spendSides = 2
                meanSettings.AltHypoBasic = 0
            Case 8
                looks(0).AlternativeHypo = CInt(panelObjects(ConstantHashValue(1649)).ValueArray(0) + 1)
                spendSides = 2
                meanSettings.AltHypoBasic = 0
        End Select
        ' The Copy*Looks helpers force AlternativeHypo to 2 on their working copies. This held
        ' value is what restores the user's choice once results are cloned back into looks.
        looks(0).AlternativeHypoHold = looks(0).AlternativeHypo

        ' AlternativeHypo 0 gets the ConstantKeyValue(8) sides value, and 1 or 2 gets
        ' ConstantKeyValue(0). The two-sided design cases below pass the same ConstantKeyValue(8)
        ' as the alpha divisor to the Copy*Looks helpers.
        Select Case looks(0).AlternativeHypo
            Case 0
                looks(0).Sides = ConstantKeyValue(8)
                ' Each handled hypothesis gets its own label text. WritePowerReport later prints
                ' looks(0).AltHypoStr as its hypothesis subheading. A hypothesis outside 0..2
                ' leaves both Sides and AltHypoStr as they were.
                looks(0).AltHypoStr = StringTable.GetText(1202725)
            Case 1
                looks(0).Sides = ConstantKeyValue(0)
                looks(0).AltHypoStr = StringTable.GetText(1201017)
            Case 2
                looks(0).Sides = ConstantKeyValue(0)
                looks(0).AltHypoStr = StringTable.GetText(1201045)
        End Select

        ' The label chosen above is replaced for these three GSDesign values, whatever
        ' AlternativeHypo is.
        Select Case looks(0).GSDesign
            Case ConstantHashValue(12)
                looks(0).AltHypoStr = StringTable.GetText(1201136)
            Case ConstantHashValue(8)
                looks(0).AltHypoStr = StringTable.GetText(1201136)
            Case ConstantHashValue(25)
                looks(0).AltHypoStr = StringTable.GetText(1201136)
        End Select

        With looks(0)
            ' The caller's mean1 and mean2 become the design means. DeltaData starts equal to
            ' DeltaDesign, so the data difference and the design difference agree unless a later
            ' routine changes one of them.
            .Mean1Design = mean1
            .Mean2Design = mean2
            ' Worked example: mean1 10 and mean2 8 give a design difference of 2.
            .DeltaDesign = .Mean1Design - .Mean2Design
            .DeltaData = .DeltaDesign
            Dim count1 As Integer = 0
            Dim count2 As Integer = 0
            Dim values1(1) As Double
            Dim values2(1) As Double
            Dim message1 As String = ""
            Dim message2 As String = ""
            Dim text1 As String = CStr(panelObjects(ConstantHashValue(1987)).ValueArray(0))
            Dim text2 As String = CStr(panelObjects(ConstantHashValue(1988)).ValueArray(0))
            DelimitedTextParser.ParseNumberList(text1, StringTable.GetText(1223715), ConstantKeyValue(140), ConstantKeyValue(141), count1, values1, message1)
            DelimitedTextParser.ParseNumberList(text2, StringTable.GetText(1223715), ConstantKeyValue(140), ConstantKeyValue(141), count2, values2, message2)
            ' Only one difference is reported. Del is 1-based, so entry 1 holds the design
            ' difference and both means.
            .iDelRptId = 1
            ' ReDim .Del(1) creates entries 0 and 1, and only entry 1 is filled. Every later read
            ' in this module uses Del(1) or a delIndex of 1, so entry 0 keeps its ReDim defaults.
            .NumDels = 1
            ReDim .Del(.NumDels)
            .Del(1).Delta = .DeltaDesign
            .Del(1).FirstMoment = .Mean1Design
            .Del(1).SecondMoment = .Mean2Design
            .DelDesignFlag = 1
        End With
        ' Delta is set outside the With block to the same design difference. At this point
        ' looks(0).Delta, DeltaDesign, DeltaData and Del(1).Delta all hold mean1 minus mean2; with
        ' mean1 10 and mean2 8 each holds 2.
        looks(0).Delta = looks(0).DeltaDesign
        ' meanValue hands mean1 back to the caller unchanged. It is not derived from the second
        ' mean or from the difference.
        meanValue = mean1
        ' This runs after the format patterns above were built, so those patterns use the caller's
        ' decimals and not this value. Moving it higher changes every report format.
        decimals = ConstantKeyValue(5)
        ' NumStages is stored before any spending function is loaded because every loader below
        ' takes looks(0).NumStages as an argument. Moving this line after the loaders would pass
        ' them the value left by the ReDim of looks.
        looks(0).NumStages = numStages

        ' Which spending functions are loaded depends on the design. Cases 0 and 1 load efficacy
        ' only, and case 2 adds harm. Cases 3, 4, 6 and 7 add efficacy futility. Cases 5 and 8
        ' load all four functions.
        Select Case looks(0).GSDesign - 1
            Case 0
                ' After boundaryScale, each loader takes two small codes, four panel entries, a
                ' total to spend, four more panel entries, the hypothesis, the stage count, the
                ' slot to fill, spendSides and errorMessage. The efficacy and harm loaders pass
                ' alpha as the total and panelObjects(0) as the second and third of the later four
                ' entries. The futility loaders pass futilityAlpha and real entries in those
                ' places.
                BoundaryCalculator.LoadSpendingFunction(boundaryScale, 1, 0, panelObjects(ConstantHashValue(1656)), panelObjects(ConstantHashValue(1658)), panelObjects(ConstantHashValue(1660)), panelObjects(ConstantHashValue(1662)), alpha, panelObjects(ConstantHashValue(1666)), panelObjects(0), panelObjects(0), panelObjects(ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, spendSides, errorMessage)
            Case 1
                BoundaryCalculator.LoadSpendingFunction(boundaryScale, 1, 0, panelObjects(ConstantHashValue(1656)), panelObjects(ConstantHashValue(1658)), panelObjects(ConstantHashValue(1660)), panelObjects(ConstantHashValue(1662)), alpha, panelObjects(ConstantHashValue(1666)), panelObjects(0), panelObjects(0), panelObjects(ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, spendSides, errorMessage)
            Case 2
                BoundaryCalculator.LoadSpendingFunction(boundaryScale, 1, 0, panelObjects(ConstantHashValue(1656)), panelObjects(ConstantHashValue(1658)), panelObjects(ConstantHashValue(1660)), panelObjects(ConstantHashValue(1662)), alpha, panelObjects(ConstantHashValue(1666)), panelObjects(0), panelObjects(0), panelObjects(ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, spendSides, errorMessage)
                ' Design case 2 adds the harm loader. It uses its own panel entries and third code
                ' 1, spends the same alpha as efficacy, and fills BoundaryHarmSpending.
                BoundaryCalculator.LoadSpendingFunction(boundaryScale, 1, 1, panelObjects(ConstantHashValue(1668)), panelObjects(ConstantHashValue(1669)), panelObjects(ConstantHashValue(1670)), panelObjects(ConstantHashValue(1671)), alpha, panelObjects(ConstantHashValue(1673)), panelObjects(0), panelObjects(0), panelObjects(ConstantHashValue(1672)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryHarmSpending, spendSides, errorMessage)
            Case 3
                ' futilityAlpha is read from the same panel entry as testBeta below, so the
                ' futility spending total and TestBeta always agree.
                futilityAlpha = NumericHelpers.GetNumberNormalized(panelObjects(ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.LoadSpendingFunction(boundaryScale, 1, 0, panelObjects(ConstantHashValue(1656)), panelObjects(ConstantHashValue(1658)), panelObjects(ConstantHashValue(1660)), panelObjects(ConstantHashValue(1662)), alpha, panelObjects(ConstantHashValue(1666)), panelObjects(0), panelObjects(0), panelObjects(ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, spendSides, errorMessage)
                ' The futility loader's first code is 2, where the efficacy and harm loaders use
                ' 1, and its total is futilityAlpha rather than alpha. It fills
                ' BoundaryFutilityEfficacySpending, which CopyFutilityEfficacyLooks later moves
                ' into the efficacy slot of its working copies.
                BoundaryCalculator.LoadSpendingFunction(boundaryScale, 2, 2, panelObjects(ConstantHashValue(1676)), panelObjects(ConstantHashValue(1678)), panelObjects(ConstantHashValue(1679)), panelObjects(ConstantHashValue(1680)), futilityAlpha, panelObjects(ConstantHashValue(1682)), panelObjects(ConstantHashValue(1683)), panelObjects(ConstantHashValue(1692)), panelObjects(ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, spendSides, errorMessage)
            Case 4
                futilityAlpha = NumericHelpers.GetNumberNormalized(panelObjects(ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.LoadSpendingFunction(boundaryScale, 1, 0, panelObjects(ConstantHashValue(1656)), panelObjects(ConstantHashValue(1658)), panelObjects(ConstantHashValue(1660)), panelObjects(ConstantHashValue(1662)), alpha, panelObjects(ConstantHashValue(1666)), panelObjects(0), panelObjects(0), panelObjects(ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, spendSides, errorMessage)
                BoundaryCalculator.LoadSpendingFunction(boundaryScale, 2, 2, panelObjects(ConstantHashValue(1676)), panelObjects(ConstantHashValue(1678)), panelObjects(ConstantHashValue(1679)), panelObjects(ConstantHashValue(1680)), futilityAlpha, panelObjects(ConstantHashValue(1682)), panelObjects(ConstantHashValue(1683)), panelObjects(ConstantHashValue(1692)), panelObjects(ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, spendSides, errorMessage)
            Case 5
                futilityAlpha = NumericHelpers.GetNumberNormalized(panelObjects(ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.LoadSpendingFunction(boundaryScale, 1, 0, panelObjects(ConstantHashValue(1656)), panelObjects(ConstantHashValue(1658)), panelObjects(ConstantHashValue(1660)), panelObjects(ConstantHashValue(1662)), alpha, panelObjects(ConstantHashValue(1666)), panelObjects(0), panelObjects(0), panelObjects(ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, spendSides, errorMessage)
                BoundaryCalculator.LoadSpendingFunction(boundaryScale, 1, 1, panelObjects(ConstantHashValue(1668)), panelObjects(ConstantHashValue(1669)), panelObjects(ConstantHashValue(1670)), panelObjects(ConstantHashValue(1671)), alpha, panelObjects(ConstantHashValue(1673)), panelObjects(0), panelObjects(0), panelObjects(ConstantHashValue(1672)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryHarmSpending, spendSides, errorMessage)
                BoundaryCalculator.LoadSpendingFunction(boundaryScale, 2, 2, panelObjects(ConstantHashValue(1676)), panelObjects(ConstantHashValue(1678)), panelObjects(ConstantHashValue(1679)), panelObjects(ConstantHashValue(1680)), futilityAlpha, panelObjects(ConstantHashValue(1682)), panelObjects(ConstantHashValue(1683)), panelObjects(ConstantHashValue(1692)), panelObjects(ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, spendSides, errorMessage)
                ' The futility-harm loader shares panel entry 1692 with the futility-efficacy
                ' loader but otherwise uses its own entries. It fills
                ' BoundaryFutilityHarmSpending, and only design cases 5 and 8 load it.
                BoundaryCalculator.LoadSpendingFunction(boundaryScale, 2, ConstantHashValue(12), panelObjects(ConstantHashValue(1685)), panelObjects(ConstantHashValue(1686)), panelObjects(ConstantHashValue(1687)), panelObjects(ConstantHashValue(1688)), futilityAlpha, panelObjects(ConstantHashValue(1690)), panelObjects(ConstantHashValue(1691)), panelObjects(ConstantHashValue(1692)), panelObjects(ConstantHashValue(1689)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityHarmSpending, spendSides, errorMessage)
            Case 6
                futilityAlpha = NumericHelpers.GetNumberNormalized(panelObjects(ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.LoadSpendingFunction(boundaryScale, 1, 0, panelObjects(ConstantHashValue(1656)), panelObjects(ConstantHashValue(1658)), panelObjects(ConstantHashValue(1660)), panelObjects(ConstantHashValue(1662)), alpha, panelObjects(ConstantHashValue(1666)), panelObjects(0), panelObjects(0), panelObjects(ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, spendSides, errorMessage)
                BoundaryCalculator.LoadSpendingFunction(boundaryScale, 2, 2, panelObjects(ConstantHashValue(1676)), panelObjects(ConstantHashValue(1678)), panelObjects(ConstantHashValue(1679)), panelObjects(ConstantHashValue(1680)), futilityAlpha, panelObjects(ConstantHashValue(1682)), panelObjects(ConstantHashValue(1683)), panelObjects(ConstantHashValue(1692)), panelObjects(ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, spendSides, errorMessage)
            Case 7
                futilityAlpha = NumericHelpers.GetNumberNormalized(panelObjects(ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.LoadSpendingFunction(boundaryScale, 1, 0, panelObjects(ConstantHashValue(1656)), panelObjects(ConstantHashValue(1658)), panelObjects(ConstantHashValue(1660)), panelObjects(ConstantHashValue(1662)), alpha, panelObjects(ConstantHashValue(1666)), panelObjects(0), panelObjects(0), panelObjects(ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, spendSides, errorMessage)
                BoundaryCalculator.LoadSpendingFunction(boundaryScale, 2, 2, panelObjects(ConstantHashValue(1676)), panelObjects(ConstantHashValue(1678)), panelObjects(ConstantHashValue(1679)), panelObjects(ConstantHashValue(1680)), futilityAlpha, panelObjects(ConstantHashValue(1682)), panelObjects(ConstantHashValue(1683)), panelObjects(ConstantHashValue(1692)), panelObjects(ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, spendSides, errorMessage)
            Case 8
                futilityAlpha = NumericHelpers.GetNumberNormalized(panelObjects(ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.LoadSpendingFunction(boundaryScale, 1, 0, panelObjects(ConstantHashValue(1656)), panelObjects(ConstantHashValue(1658)), panelObjects(ConstantHashValue(1660)), panelObjects(ConstantHashValue(1662)), alpha, panelObjects(ConstantHashValue(1666)), panelObjects(0), panelObjects(0), panelObjects(ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, spendSides, errorMessage)
                BoundaryCalculator.LoadSpendingFunction(boundaryScale, 1, 1, panelObjects(ConstantHashValue(1668)), panelObjects(ConstantHashValue(1669)), panelObjects(ConstantHashValue(1670)), panelObjects(ConstantHashValue(1671)), alpha, panelObjects(ConstantHashValue(1673)), panelObjects(0), panelObjects(0), panelObjects(ConstantHashValue(1689)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryHarmSpending, spendSides, errorMessage)
                BoundaryCalculator.LoadSpendingFunction(boundaryScale, 2, 2, panelObjects(ConstantHashValue(1676)), panelObjects(ConstantHashValue(1678)), panelObjects(ConstantHashValue(1679)), panelObjects(ConstantHashValue(1680)), futilityAlpha, panelObjects(ConstantHashValue(1682)), panelObjects(ConstantHashValue(1683)), panelObjects(ConstantHashValue(1692)), panelObjects(ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, spendSides, errorMessage)
                BoundaryCalculator.LoadSpendingFunction(boundaryScale, 2, ConstantHashValue(12), panelObjects(ConstantHashValue(1685)), panelObjects(ConstantHashValue(1686)), panelObjects(ConstantHashValue(1687)), panelObjects(ConstantHashValue(1688)), futilityAlpha, panelObjects(ConstantHashValue(1690)), panelObjects(ConstantHashValue(1691)), panelObjects(ConstantHashValue(1692)), panelObjects(ConstantHashValue(1689)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityHarmSpending, spendSides, errorMessage)
        End Select
        ' Every loader above can set errorMessage, but it is checked only once, after all of them.
        ' A Nothing message compares equal to "" in VB, so it does not stop the run.
        If errorMessage > "" Then
            Exit Sub
        End If

        ' FuncID is re-read from the panel after loading. FuncParm defaults to
        ' ConstantKeyValue(5), and only ID 0 and ID ConstantHashValue(8) take a parameter from the
        ' panel.
        looks(0).BoundaryEfficacySpending.FuncID = CInt(panelObjects(ConstantHashValue(1656)).ValueArray(0))
        looks(0).BoundaryEfficacySpending.FuncParm = ConstantKeyValue(5)
        Select Case looks(0).BoundaryEfficacySpending.FuncID
            Case 0
                ' Both parameter reads go through GetNumberNormalized, the same reader used for
                ' testBeta and InitialK. The function codes above are read with CInt instead.
                looks(0).BoundaryEfficacySpending.FuncParm = NumericHelpers.GetNumberNormalized(panelObjects(ConstantHashValue(1658)).ValueArray(0))
            Case ConstantHashValue(8)
                looks(0).BoundaryEfficacySpending.FuncParm = NumericHelpers.GetNumberNormalized(panelObjects(ConstantHashValue(1660)).ValueArray(0))
        End Select
        ' For IDs 6 and 0 the label embeds FuncParm through Double.ToString, so the digits and
        ' decimal separator follow the current culture.
        Select Case looks(0).BoundaryEfficacySpending.FuncID
            ' A FuncID not listed below keeps whatever Name the efficacy spending function already
            ' held from its loader.
            Case 3
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetText(1222112)
            Case 4
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetText(1222192)
            Case 5
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetText(1213301)
            Case 6
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetText(1213287) & looks(0).BoundaryEfficacySpending.FuncParm.ToString() & StringTable.GetText(1213433)
            Case 0
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetText(1219827) & looks(0).BoundaryEfficacySpending.FuncParm.ToString() & StringTable.GetText(1213433)
            Case 1
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetText(1238311)
            Case 2
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetText(1237113)
        End Select
        ' CInt rounds halves to even, so a panel value of 2.5 gives 2.
        looks(0).InitialK = CInt(NumericHelpers.GetNumberNormalized(panelObjects(ConstantHashValue(1989)).ValueArray(0)))

        ' testAlpha returns alpha to the caller unchanged. It is the value the boundary plots, the
        ' detail report and ComputeSampleSizes receive.
        testAlpha = alpha
        ' TestBeta comes from the same panel entry as futilityAlpha.
        testBeta = NumericHelpers.GetNumberNormalized(panelObjects(ConstantHashValue(1675)).ValueArray(0))
        ' The Hold fields must be set on looks(0) before the working copies are made. The copy
        ' helpers change TestAlpha on those copies, and each clone-back loop reads the Hold fields
        ' from the cloned copies to restore the original values.
        looks(0).TestAlpha = testAlpha
        looks(0).TestAlphaHold = testAlpha
        looks(0).TestBeta = testBeta
        looks(0).TestBetaHold = testBeta
        ' All per-stage arrays run 0..numStages. Index 0 holds the overall value and 1..numStages
        ' the stages.
        ReDim looks(0).Sig1K(numStages)
        ReDim looks(0).Sig2K(numStages)
        ReDim looks(0).Sig1Stg(numStages)
        ReDim looks(0).Sig2Stg(numStages)
        ReDim looks(0).Sig1KIn(numStages)
        ReDim looks(0).Sig2KIn(numStages)
        ReDim looks(0).Sig1StgIn(numStages)
        ReDim looks(0).Sig2StgIn(numStages)
        ReDim looks(0).Sample1Size(numStages)
        ReDim looks(0).Sample2Size(numStages)
        ReDim looks(0).N1In(numStages)
        ReDim looks(0).N2In(numStages)
        ' Index 0 holds the caller's overall sizes n1 and n2. ComputeInformation reads only this
        ' index to derive every stage size, so changing n1 or n2 here rescales all stages at once.
        looks(0).Sample1Size(0) = n1
        looks(0).Sample2Size(0) = n2
        ' This final-stage copy of the totals is later overwritten by ComputeInformation with
        ' total times InfoPropsAct(numStages).
        looks(0).Sample1Size(numStages) = looks(0).Sample1Size(0)
        looks(0).Sample2Size(numStages) = looks(0).Sample2Size(0)
        ' Sigma1 and Sigma2 must be allocated before index 0 is written on the next lines.
        meanSettings.AllocateArrays()
        ' Only index 0 of the sigma arrays is filled. ComputeInformation reads Sig1K(0) and
        ' Sig2K(0) for every stage, and the other indexes stay zero here.
        looks(0).Sig1K(0) = sigma1
        looks(0).Sig2K(0) = sigma2
        meanSettings.Sigma1(0) = sigma1
        meanSettings.Sigma2(0) = sigma2
        ' The InfoPropsAct array allocated here is the array the proportion branches below fill
        ' and ComputeInformation reads. InfoVal is allocated again inside ComputeInformation.
        ReDim looks(0).InfoVal(numStages)
        ReDim looks(0).InfoPropsAct(numStages)
        infoOption = panelObjects(ConstantHashValue(1639)).ValueArray(0)

        ' infoOption is an Object, so this comparison is late-bound. Any value other than 0 or 1
        ' leaves InfoPropsAct at its ReDim default of zero, which makes every stage sample size
        ' zero.
        If infoOption = 0 Then
            ' With a single stage this loop body never runs, so only the final proportion is set.
            For stage = 1 To numStages - 1
                ' / is floating-point division, so with 4 stages the proportions are 0.25, 0.5 and
                ' 0.75. The final stage is set separately on the next step.
                looks(0).InfoPropsAct(stage) = stage / numStages
            Next
            looks(0).InfoPropsAct(numStages) = ConstantKeyValue(0)
        ElseIf infoOption = 1 Then
            ' normalizeError starts at 0. A parse that leaves it untouched lets the run continue
            ' with whatever NormalizeValues wrote into InfoPropsAct.
            Dim normalizeError As Integer = 0
            ' Parses the user's proportion list into InfoPropsAct(1..numStages). Error codes 1, 2
            ' and ConstantHashValue(12) abort with a message; any other code continues.
            BoundaryCalculator.NormalizeValues(numStages, Trim(CStr(panelObjects(ConstantHashValue(1641)).ValueArray(0))), looks(0).InfoPropsAct, normalizeError)
            Select Case normalizeError
                Case 1
                    errorMessage = StringTable.GetText(1237604)
                    Exit Sub
                Case 2
                    errorMessage = StringTable.GetText(1237651)
                    Exit Sub
                Case ConstantHashValue(12)
                    errorMessage = StringTable.GetText(1237740)
                    Exit Sub
            End Select
        End If

        ' startIndex and endIndex are both 0, so the per-look loops below touch only looks(0). The
        ' copy loops still cover 0..lookCount + 1.
        lookCount = looks(0).NumStages
        startIndex = 0
        endIndex = startIndex
        ' Information is computed on looks(0) only. CopyLookSettings does not copy sample sizes or
        ' information to the other looks.
        ComputeInformation(looks(0), meanSettings.VarEstType)
        ' Looks 1..NumStages receive the scalar settings and spending functions of look 0.
        ' looks(NumStages + 1) keeps the defaults from ReDim, although every copy loop below still
        ' clones it.
        For stage = 1 To looks(0).NumStages
            CopyLookSettings(looks(0), looks(stage))
        Next
        ' These ReDims give fresh 0..NumStages arrays and drop any NominalLevel or LowBoundZ
        ' values set by the loaders or by CopyLookSettings.
        For lookNo = 0 To endIndex
            ReDim looks(lookNo).BoundaryEfficacySpending.NominalLevel(looks(lookNo).NumStages)
            ReDim looks(lookNo).BoundaryEfficacySpending.LowBoundZ(looks(lookNo).NumStages)
            ReDim looks(lookNo).BoundaryHarmSpending.NominalLevel(looks(lookNo).NumStages)
            ReDim looks(lookNo).BoundaryHarmSpending.LowBoundZ(looks(lookNo).NumStages)
            ReDim looks(lookNo).BoundaryFutilityEfficacySpending.NominalLevel(looks(lookNo).NumStages)
            ReDim looks(lookNo).BoundaryFutilityEfficacySpending.LowBoundZ(looks(lookNo).NumStages)
            ReDim looks(lookNo).BoundaryFutilityHarmSpending.NominalLevel(looks(lookNo).NumStages)
            ReDim looks(lookNo).BoundaryFutilityHarmSpending.LowBoundZ(looks(lookNo).NumStages)
        Next

        ' Every design case clones looks into working arrays, computes boundaries on the copies,
        ' and writes the chosen bounds and spending back into looks for looks 0..endIndex.
        Select Case looks(0).GSDesign - 1
            Case 0
                ' The working arrays match looks in size (0..lookCount + 1) because CopyLooks
                ' copies count + 1 entries.
                Dim effLooks(lookCount + 1) As BoundaryCalculator.LookType
                ' Design case 0 clones looks with CopyLooks, which changes none of the settings.
                ' The boundary builder therefore sees the user's hypothesis, alpha and Sides, and
                ' its results are cloned straight back without the Hold restores that later cases
                ' use.
                CopyLooks(lookCount + 1, ConstantKeyValue(0), looks, effLooks)
                BoundaryCalculator.BuildStageBoundaries(effLooks, panel)
                CopyLooks(lookCount + 1, ConstantKeyValue(0), effLooks, looks)
                For lookNo = 0 To endIndex
                    For stage = 1 To looks(lookNo).NumStages
                        ' Each stage's efficacy bounds and nominal level come from Del(1) of the
                        ' rebuilt look. The stage loop starts at 1, so index 0 is not written
                        ' here, unlike in design case 1.
                        looks(lookNo).BoundaryEfficacySpending.LowBoundZ(stage) = looks(lookNo).Del(1).EffectiveBoundLow(stage)
                        looks(lookNo).BoundaryEfficacySpending.HighBoundZ(stage) = looks(lookNo).Del(1).EffectiveBoundUp(stage)
                        looks(lookNo).BoundaryEfficacySpending.NominalLevel(stage) = looks(lookNo).Del(1).AlphaNom(stage)
                    Next
                Next
            Case 1
                Dim effLooks(lookCount + 1) As BoundaryCalculator.LookType
                CopyLooks(lookCount + 1, ConstantKeyValue(0), looks, effLooks)
                BoundaryCalculator.BuildStageBoundaries(effLooks, panel)
                CopyLooks(lookCount + 1, ConstantKeyValue(0), effLooks, looks)
                For lookNo = 0 To endIndex
                    ' Unlike the other design cases, this loop starts at stage 0. Both the
                    ' efficacy and the harm lower bounds take the same EffectiveBoundLow value.
                    For stage = 0 To looks(lookNo).NumStages
                        looks(lookNo).BoundaryEfficacySpending.LowBoundZ(stage) = looks(lookNo).Del(1).EffectiveBoundLow(stage)
                        looks(lookNo).BoundaryHarmSpending.LowBoundZ(stage) = looks(lookNo).Del(1).EffectiveBoundLow(stage)
                        looks(lookNo).BoundaryEfficacySpending.HighBoundZ(stage) = looks(lookNo).Del(1).EffectiveBoundUp(stage)
                        ' The nominal level is divided by ConstantKeyValue(8), the same constant
                        ' used for the two-sided Sides value.
                        looks(lookNo).BoundaryEfficacySpending.NominalLevel(stage) = looks(lookNo).Del(1).AlphaNom(stage) / ConstantKeyValue(8)
                        ' ComputeTotalSpentCumulativeAt gets the same efficacy function as both
                        ' its source and its target. Whatever it writes for this stage lands in
                        ' the function it reads from, right after that stage's nominal level has
                        ' been set.
                        BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, looks(lookNo).BoundaryEfficacySpending, looks(lookNo).BoundaryEfficacySpending)
                    Next
                Next
            Case 2
                Dim effLooks(lookCount + 1) As BoundaryCalculator.LookType
                Dim harmLooks(lookCount + 1) As BoundaryCalculator.LookType
                ' Each side is solved as its own one-sided problem: the helpers set Sides to
                ' ConstantKeyValue(0) and divide TestAlpha by ConstantKeyValue(8).
                CopyEfficacyLooks(lookCount + 1, ConstantKeyValue(8), looks, effLooks)
                CopyHarmLooks(lookCount + 1, ConstantKeyValue(8), looks, harmLooks)
                BoundaryCalculator.BuildStageBoundaries(effLooks, panel)
                BoundaryCalculator.BuildStageBoundaries(harmLooks, panel)
                ' looks is replaced wholesale by clones of effLooks. Harm results survive only
                ' through the per-stage copies below. The held hypothesis, alpha and beta undo the
                ' changes the Copy*Looks helpers made, and Sides is set to the one-sided value.
                For copyIndex As Integer = 0 To lookCount + 1
                    looks(copyIndex) = CType(effLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    looks(copyIndex).Sides = ConstantKeyValue(0)
                Next
                For lookNo = 0 To endIndex
                    For stage = 1 To looks(lookNo).NumStages
                        ' TestDirection decides which tail holds the efficacy bound. For direction
                        ' 0 the efficacy bound is placed low and the harm bound high; direction 1
                        ' reverses this.
                        Select Case looks(lookNo).BoundaryEfficacySpending.TestDirection
                            Case 0
                                ' The sign flip happens only when boundaryScale is 0. On other
                                ' scales the bound is stored as returned.
                                If boundaryScale = 0 Then
                                    looks(lookNo).BoundaryEfficacySpending.LowBoundZ(stage) = -effLooks(lookNo).Del(1).EffectiveBoundUp(stage)
                                Else
                                    looks(lookNo).BoundaryEfficacySpending.LowBoundZ(stage) = effLooks(lookNo).Del(1).EffectiveBoundUp(stage)
                                End If
                                ' In direction 0 the harm upper bound is stored as returned on
                                ' every scale. Only the efficacy bound is subject to the scale-0
                                ' negation.
                                looks(lookNo).BoundaryHarmSpending.HighBoundZ(stage) = harmLooks(lookNo).Del(1).EffectiveBoundUp(stage)
                                ' Cumulative spending is copied stage by stage from the side where
                                ' each bound now sits: the low side of the efficacy result and the
                                ' high side of the harm result.
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, effLooks(lookNo).BoundaryEfficacySpending, looks(lookNo).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, harmLooks(lookNo).BoundaryEfficacySpending, looks(lookNo).BoundaryHarmSpending)
                                ' Harm spending is added into the efficacy totals. The argument
                                ' order here is the reverse of the TestDirection 1 branch.
                                BoundaryCalculator.SumSpending(stage, looks(lookNo).BoundaryHarmSpending, looks(lookNo).BoundaryEfficacySpending, looks(lookNo).BoundaryEfficacySpending)
                            Case 1
                                ' Direction 1 stores the efficacy bound unchanged and places the
                                ' harm bound in the lower tail, negating it only when
                                ' boundaryScale is 0.
                                looks(lookNo).BoundaryEfficacySpending.HighBoundZ(stage) = effLooks(lookNo).Del(1).EffectiveBoundUp(stage)
                                If boundaryScale = 0 Then
                                    looks(lookNo).BoundaryHarmSpending.LowBoundZ(stage) = -harmLooks(lookNo).Del(1).EffectiveBoundUp(stage)
                                Else
                                    looks(lookNo).BoundaryHarmSpending.LowBoundZ(stage) = harmLooks(lookNo).Del(1).EffectiveBoundUp(stage)
                                End If
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, effLooks(lookNo).BoundaryEfficacySpending, looks(lookNo).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, harmLooks(lookNo).BoundaryEfficacySpending, looks(lookNo).BoundaryHarmSpending)
                                ' In both directions the combined total ends up in the efficacy
                                ' slot. Only the order of the two inputs differs between the
                                ' branches.
                                BoundaryCalculator.SumSpending(stage, looks(lookNo).BoundaryEfficacySpending, looks(lookNo).BoundaryHarmSpending, looks(lookNo).BoundaryEfficacySpending)
                        End Select
                        ' Both nominal levels come straight from each working result's AlphaNom
                        ' for the stage, whatever the direction. Unlike the futility designs, they
                        ' are not recomputed from the stored bounds.
                        looks(lookNo).BoundaryEfficacySpending.NominalLevel(stage) = effLooks(lookNo).Del(1).AlphaNom(stage)
                        looks(lookNo).BoundaryHarmSpending.NominalLevel(stage) = harmLooks(lookNo).Del(1).AlphaNom(stage)
                    Next
                Next
            Case 3
                Dim effLooks(lookCount + 1) As BoundaryCalculator.LookType
                Dim futilityLooks(lookCount + 1) As BoundaryCalculator.LookType
                ' Both working sets get ConstantKeyValue(0) as the divisor, the value the
                ' one-sided designs pass. Cases 4, 5, 7 and 8 pass ConstantKeyValue(8) instead.
                CopyEfficacyLooks(lookCount + 1, ConstantKeyValue(0), looks, effLooks)
                CopyFutilityEfficacyLooks(lookCount + 1, ConstantKeyValue(0), looks, futilityLooks)
                ' ReDim sizes overlapCounts to 0..NumStages and clears any counts from an earlier
                ' run.
                ReDim overlapCounts(looks(0).NumStages)
                For index = 0 To looks(0).NumStages
                    overlapCounts(index) = 0
                Next
                ' ComputeSpendingTables receives both working arrays, but the stored bounds are
                ' read back from effLooks alone. The futility bound comes from its
                ' Del(1).EffectiveBoundLow, and only the futility spending totals come from
                ' futilityLooks.
                BoundaryCalculator.ComputeSpendingTables(1, effLooks, futilityLooks, overlapCounts, panel)
                For copyIndex As Integer = 0 To lookCount + 1
                    looks(copyIndex) = CType(effLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    ' Sides is reset to the one-sided value for this design. The symmetric
                    ' futility designs, cases 4 and 7, set the two-sided ConstantKeyValue(8)
                    ' instead.
                    looks(copyIndex).Sides = ConstantKeyValue(0)
                Next
                For lookNo = 0 To endIndex
                    For stage = 1 To looks(lookNo).NumStages
                        Select Case looks(lookNo).BoundaryEfficacySpending.TestDirection
                            Case 0
                                ' For the lower-tail direction, bounds from the one-sided solution
                                ' are negated so that efficacy sits below and futility above.
                                looks(lookNo).BoundaryEfficacySpending.LowBoundZ(stage) = -effLooks(lookNo).Del(1).EffectiveBoundUp(stage)
                                looks(lookNo).BoundaryFutilityEfficacySpending.HighBoundZ(stage) = -effLooks(lookNo).Del(1).EffectiveBoundLow(stage)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, effLooks(lookNo).BoundaryEfficacySpending, looks(lookNo).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futilityLooks(lookNo).BoundaryEfficacySpending, looks(lookNo).BoundaryFutilityEfficacySpending)
                                ' The nominal level is the tail value of the stored bound. In the
                                ' TestDirection 1 branch it is ConstantKeyValue(0) minus the tail
                                ' value.
                                looks(lookNo).BoundaryEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookNo).BoundaryEfficacySpending.LowBoundZ(stage))
                                looks(lookNo).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookNo).BoundaryFutilityEfficacySpending.HighBoundZ(stage))
                            Case 1
                                ' In the upper-tail direction, efficacy stays high and futility
                                ' stays low with their signs unchanged. This is the reverse of the
                                ' placement used for direction 0.
                                looks(lookNo).BoundaryEfficacySpending.HighBoundZ(stage) = effLooks(lookNo).Del(1).EffectiveBoundUp(stage)
                                looks(lookNo).BoundaryFutilityEfficacySpending.LowBoundZ(stage) = effLooks(lookNo).Del(1).EffectiveBoundLow(stage)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, effLooks(lookNo).BoundaryEfficacySpending, looks(lookNo).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futilityLooks(lookNo).BoundaryEfficacySpending, looks(lookNo).BoundaryFutilityEfficacySpending)
                                looks(lookNo).BoundaryEfficacySpending.NominalLevel(stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookNo).BoundaryEfficacySpending.HighBoundZ(stage))
                                looks(lookNo).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookNo).BoundaryFutilityEfficacySpending.LowBoundZ(stage))
                        End Select
                    Next
                Next
            Case 4
                Dim effLooks(lookCount + 1) As BoundaryCalculator.LookType
                Dim futilityLooks(lookCount + 1) As BoundaryCalculator.LookType
                ' Both working sets get ConstantKeyValue(8) as the divisor. Efficacy then spends
                ' TestAlpha over that value, and futility spends TestBeta over it.
                CopyEfficacyLooks(lookCount + 1, ConstantKeyValue(8), looks, effLooks)
                CopyFutilityEfficacyLooks(lookCount + 1, ConstantKeyValue(8), looks, futilityLooks)
                ReDim overlapCounts(looks(0).NumStages)
                For index = 0 To looks(0).NumStages
                    overlapCounts(index) = 0
                Next
                ' When KeepOverlapped is 0, overlapping futility stages are counted one at a time.
                ' Each count triggers a full recompute, so a design can cost up to NumStages - 1
                ' extra calls per look.
                If futilityLooks(0).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    ' The tables are built once before the count loop, so the first overlap test
                    ' reads bounds computed with a count of zero.
                    BoundaryCalculator.ComputeSpendingTables(1, effLooks, futilityLooks, overlapCounts, panel)
                    For lookNo = 0 To endIndex
                        ' Only interim stages 1..NumStages-1 are tested, so the final stage is
                        ' never counted. The loop stops at the first stage whose futility bound is
                        ' not below ConstantKeyValue(5).
                        For index = 1 To looks(0).NumStages - 1
                            ' The test reads bounds from the latest recompute, so each step sees
                            ' the effect of the previous increment.
                            If Not (effLooks(lookNo).Del(1).EffectiveBoundLow(index) < ConstantKeyValue(5)) Then
                                Exit For
                            End If
                            ' overlapCounts is indexed by look number, not by stage. With endIndex
                            ' = 0 only overlapCounts(0) changes.
                            overlapCounts(lookNo) += 1
                            BoundaryCalculator.ComputeSpendingTables(1, effLooks, futilityLooks, overlapCounts, panel)
                        Next
                    Next
                Else
                    ' When overlaps are kept, the counts stay at zero and the tables are built
                    ' once.
                    BoundaryCalculator.ComputeSpendingTables(1, effLooks, futilityLooks, overlapCounts, panel)
                End If
                For copyIndex As Integer = 0 To lookCount + 1
                    looks(copyIndex) = CType(effLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    looks(copyIndex).Sides = ConstantKeyValue(8)
                Next
                For lookNo = 0 To endIndex
                    For stage = 1 To looks(lookNo).NumStages
                        ' This symmetric design has no TestDirection branch. Efficacy is always
                        ' the upper bound and futility the lower bound, both stored as returned.
                        looks(lookNo).BoundaryEfficacySpending.HighBoundZ(stage) = effLooks(lookNo).Del(1).EffectiveBoundUp(stage)
                        looks(lookNo).BoundaryFutilityEfficacySpending.LowBoundZ(stage) = effLooks(lookNo).Del(1).EffectiveBoundLow(stage)
                        ' In this symmetric design the harm bounds are the efficacy bounds
                        ' mirrored: the same magnitudes with the sign flipped.
                        looks(lookNo).BoundaryHarmSpending.LowBoundZ(stage) = -effLooks(lookNo).Del(1).EffectiveBoundUp(stage)
                        looks(lookNo).BoundaryFutilityHarmSpending.HighBoundZ(stage) = -effLooks(lookNo).Del(1).EffectiveBoundLow(stage)
                        ' Cumulative totals are computed from the working copies straight into
                        ' looks. The direction-based designs use the CopyLo and CopyHi helpers for
                        ' this step instead.
                        BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, effLooks(lookNo).BoundaryEfficacySpending, looks(lookNo).BoundaryEfficacySpending)
                        BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, futilityLooks(lookNo).BoundaryEfficacySpending, looks(lookNo).BoundaryFutilityEfficacySpending)
                        ' Here the efficacy nominal level is taken directly from AlphaNom, while
                        ' the futility level on the next step is derived from the normal CDF of
                        ' the stored bound.
                        looks(lookNo).BoundaryEfficacySpending.NominalLevel(stage) = effLooks(lookNo).Del(1).AlphaNom(stage)
                        ' The futility nominal level is ConstantKeyValue(0) minus the tail value
                        ' at the futility bound.
                        looks(lookNo).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(effLooks(lookNo).Del(1).EffectiveBoundLow(stage))
                    Next
                Next
            Case 5
                Dim effLooks(lookCount + 1) As BoundaryCalculator.LookType
                Dim futilityLooks(lookCount + 1) As BoundaryCalculator.LookType
                Dim harmLooks(lookCount + 1) As BoundaryCalculator.LookType
                Dim futilityHarmLooks(lookCount + 1) As BoundaryCalculator.LookType
                ' All four working sets use ConstantKeyValue(8) as the divisor. The efficacy and
                ' harm sets take TestAlpha over it, and the futility pair takes TestBeta over it.
                CopyEfficacyLooks(lookCount + 1, ConstantKeyValue(8), looks, effLooks)
                CopyFutilityEfficacyLooks(lookCount + 1, ConstantKeyValue(8), looks, futilityLooks)
                CopyHarmLooks(lookCount + 1, ConstantKeyValue(8), looks, harmLooks)
                CopyFutilityHarmLooks(lookCount + 1, ConstantKeyValue(8), looks, futilityHarmLooks)
                ReDim overlapCounts(looks(0).NumStages)
                For index = 0 To looks(0).NumStages
                    overlapCounts(index) = 0
                Next
                ' The efficacy and harm pairs are recomputed together after every increment, so
                ' both sides always share the same overlap count.
                If futilityLooks(0).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    ' Pass 1 carries the efficacy pair and pass 2 the harm pair. Both calls read
                    ' and share the same overlapCounts array.
                    BoundaryCalculator.ComputeSpendingTables(1, effLooks, futilityLooks, overlapCounts, panel)
                    BoundaryCalculator.ComputeSpendingTables(2, harmLooks, futilityHarmLooks, overlapCounts, panel)
                    For lookNo = 0 To endIndex
                        For index = 1 To looks(0).NumStages - 1
                            Select Case looks(lookNo).BoundaryEfficacySpending.TestDirection
                                Case 0
                                    ' A stage counts as overlapping only when both futility bounds
                                    ' are finite (absolute value not equal to infinityValue) and
                                    ' the negated efficacy-side bound lies above the harm-side
                                    ' bound. The first stage that fails ends the count.
                                    If (Abs(effLooks(lookNo).Del(1).EffectiveBoundLow(index)) = infinityValue) = False And (Abs(harmLooks(lookNo).Del(1).EffectiveBoundLow(index)) = infinityValue) = False And -effLooks(lookNo).Del(1).EffectiveBoundLow(index) > harmLooks(lookNo).Del(1).EffectiveBoundLow(index) Then
                                        ' Worked example for direction 0. An efficacy-side bound
                                        ' of -0.5 and a harm-side bound of 0.2 give 0.5 > 0.2, so
                                        ' the stage counts. Bounds of 0.5 and -0.8 give -0.5 >
                                        ' -0.8, which also counts. Bounds of 0.5 and 0.2 give -0.5
                                        ' > 0.2, which is false and ends the loop.
                                        overlapCounts(lookNo) += 1
                                        BoundaryCalculator.ComputeSpendingTables(1, effLooks, futilityLooks, overlapCounts, panel)
                                        BoundaryCalculator.ComputeSpendingTables(2, harmLooks, futilityHarmLooks, overlapCounts, panel)
                                    Else
                                        Exit For
                                    End If
                                Case 1
                                    ' This is the mirror of the TestDirection 0 test: here the
                                    ' efficacy-side bound must lie below the negated harm-side
                                    ' bound.
                                    If (Abs(effLooks(lookNo).Del(1).EffectiveBoundLow(index)) = infinityValue) = False And (Abs(harmLooks(lookNo).Del(1).EffectiveBoundLow(index)) = infinityValue) = False And effLooks(lookNo).Del(1).EffectiveBoundLow(index) < -harmLooks(lookNo).Del(1).EffectiveBoundLow(index) Then
                                        ' Worked example for direction 1. An efficacy-side bound
                                        ' of 0.2 and a harm-side bound of -0.5 give 0.2 < 0.5, so
                                        ' the stage counts and both pairs are rebuilt. With a
                                        ' harm-side bound of 0.5 instead, 0.2 < -0.5 is false and
                                        ' the count stops.
                                        overlapCounts(lookNo) += 1
                                        BoundaryCalculator.ComputeSpendingTables(1, effLooks, futilityLooks, overlapCounts, panel)
                                        BoundaryCalculator.ComputeSpendingTables(2, harmLooks, futilityHarmLooks, overlapCounts, panel)
                                    Else
                                        Exit For
                                    End If
                            End Select
                        Next
                    Next
                Else
                    BoundaryCalculator.ComputeSpendingTables(1, effLooks, futilityLooks, overlapCounts, panel)
                    BoundaryCalculator.ComputeSpendingTables(2, harmLooks, futilityHarmLooks, overlapCounts, panel)
                End If
                ' As in case 2, looks takes the efficacy clones. The other three working sets are
                ' read only in the stage loop below.
                For copyIndex As Integer = 0 To lookCount + 1
                    looks(copyIndex) = CType(effLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    looks(copyIndex).Sides = ConstantKeyValue(0)
                Next
                For lookNo = 0 To endIndex
                    For stage = 1 To looks(lookNo).NumStages
                        Select Case looks(lookNo).BoundaryEfficacySpending.TestDirection
                            Case 0
                                ' Direction 0 places efficacy low and its futility bound high by
                                ' negating both efficacy-side results. The harm pair keeps its
                                ' signs, with harm high and futility-harm low.
                                looks(lookNo).BoundaryEfficacySpending.LowBoundZ(stage) = -effLooks(lookNo).Del(1).EffectiveBoundUp(stage)
                                looks(lookNo).BoundaryFutilityEfficacySpending.HighBoundZ(stage) = -effLooks(lookNo).Del(1).EffectiveBoundLow(stage)
                                looks(lookNo).BoundaryHarmSpending.HighBoundZ(stage) = harmLooks(lookNo).Del(1).EffectiveBoundUp(stage)
                                looks(lookNo).BoundaryFutilityHarmSpending.LowBoundZ(stage) = harmLooks(lookNo).Del(1).EffectiveBoundLow(stage)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, effLooks(lookNo).BoundaryEfficacySpending, looks(lookNo).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futilityLooks(lookNo).BoundaryEfficacySpending, looks(lookNo).BoundaryFutilityEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, harmLooks(lookNo).BoundaryEfficacySpending, looks(lookNo).BoundaryHarmSpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futilityHarmLooks(lookNo).BoundaryEfficacySpending, looks(lookNo).BoundaryFutilityHarmSpending)
                                ' The first sum folds harm spending into efficacy, and the second
                                ' folds futility-harm spending into futility-efficacy. Both
                                ' results are stored in the efficacy-side slots.
                                BoundaryCalculator.SumSpending(stage, looks(lookNo).BoundaryHarmSpending, looks(lookNo).BoundaryEfficacySpending, looks(lookNo).BoundaryEfficacySpending)
                                BoundaryCalculator.SumSpending(stage, looks(lookNo).BoundaryFutilityEfficacySpending, looks(lookNo).BoundaryFutilityHarmSpending, looks(lookNo).BoundaryFutilityEfficacySpending)
                                ' Lower-tail bounds take the CDF value directly, and upper-tail
                                ' bounds take ConstantKeyValue(0) minus it. Each nominal level
                                ' therefore follows the tail where its bound was placed.
                                looks(lookNo).BoundaryEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookNo).BoundaryEfficacySpending.LowBoundZ(stage))
                                looks(lookNo).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookNo).BoundaryFutilityEfficacySpending.HighBoundZ(stage))
                                looks(lookNo).BoundaryHarmSpending.NominalLevel(stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookNo).BoundaryHarmSpending.HighBoundZ(stage))
                                looks(lookNo).BoundaryFutilityHarmSpending.NominalLevel(stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookNo).BoundaryFutilityHarmSpending.LowBoundZ(stage))
                            Case 1
                                ' Direction 1 mirrors direction 0. Efficacy and its futility bound
                                ' keep their signs, and the harm pair is negated into the lower
                                ' and upper tails.
                                looks(lookNo).BoundaryEfficacySpending.HighBoundZ(stage) = effLooks(lookNo).Del(1).EffectiveBoundUp(stage)
                                looks(lookNo).BoundaryFutilityEfficacySpending.LowBoundZ(stage) = effLooks(lookNo).Del(1).EffectiveBoundLow(stage)
                                looks(lookNo).BoundaryHarmSpending.LowBoundZ(stage) = -harmLooks(lookNo).Del(1).EffectiveBoundUp(stage)
                                looks(lookNo).BoundaryFutilityHarmSpending.HighBoundZ(stage) = -harmLooks(lookNo).Del(1).EffectiveBoundLow(stage)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, effLooks(lookNo).BoundaryEfficacySpending, looks(lookNo).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futilityLooks(lookNo).BoundaryEfficacySpending, looks(lookNo).BoundaryFutilityEfficacySpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, harmLooks(lookNo).BoundaryEfficacySpending, looks(lookNo).BoundaryHarmSpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futilityHarmLooks(lookNo).BoundaryEfficacySpending, looks(lookNo).BoundaryFutilityHarmSpending)
                                ' These sums mirror direction 0 but pass the two functions in
                                ' swapped order. The result still goes to efficacy and to
                                ' futility-efficacy.
                                BoundaryCalculator.SumSpending(stage, looks(lookNo).BoundaryEfficacySpending, looks(lookNo).BoundaryHarmSpending, looks(lookNo).BoundaryEfficacySpending)
                                BoundaryCalculator.SumSpending(stage, looks(lookNo).BoundaryFutilityHarmSpending, looks(lookNo).BoundaryFutilityEfficacySpending, looks(lookNo).BoundaryFutilityEfficacySpending)
                                looks(lookNo).BoundaryEfficacySpending.NominalLevel(stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookNo).BoundaryEfficacySpending.HighBoundZ(stage))
                                looks(lookNo).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookNo).BoundaryFutilityEfficacySpending.LowBoundZ(stage))
                                looks(lookNo).BoundaryHarmSpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookNo).BoundaryHarmSpending.LowBoundZ(stage))
                                looks(lookNo).BoundaryFutilityHarmSpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookNo).BoundaryFutilityHarmSpending.HighBoundZ(stage))
                        End Select
                    Next
                Next
            Case 6
                Dim effLooks(lookCount + 1) As BoundaryCalculator.LookType
                Dim futilityLooks(lookCount + 1) As BoundaryCalculator.LookType
                CopyEfficacyLooks(lookCount + 1, ConstantKeyValue(0), looks, effLooks)
                CopyFutilityEfficacyLooks(lookCount + 1, ConstantKeyValue(0), looks, futilityLooks)
                ReDim overlapCounts(looks(0).NumStages)
                For index = 0 To looks(0).NumStages
                    overlapCounts(index) = 0
                Next
                ' Design cases 6 to 8 use ComputeLookBoundaries where cases 3 to 5 use
                ' ComputeSpendingTables. Everything else in the flow matches.
                BoundaryCalculator.ComputeLookBoundaries(1, effLooks, futilityLooks, overlapCounts, panel)
                For copyIndex As Integer = 0 To lookCount + 1
                    looks(copyIndex) = CType(effLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    looks(copyIndex).Sides = ConstantKeyValue(0)
                Next
                For lookNo = 0 To endIndex
                    For stage = 1 To looks(lookNo).NumStages
                        Select Case looks(lookNo).BoundaryEfficacySpending.TestDirection
                            Case 0
                                ' These stage copies match design case 3 line for line: negated
                                ' results for direction 0, unchanged results for direction 1, and
                                ' nominal levels from the normal CDF.
                                looks(lookNo).BoundaryEfficacySpending.LowBoundZ(stage) = -effLooks(lookNo).Del(1).EffectiveBoundUp(stage)
                                looks(lookNo).BoundaryFutilityEfficacySpending.HighBoundZ(stage) = -effLooks(lookNo).Del(1).EffectiveBoundLow(stage)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, effLooks(lookNo).BoundaryEfficacySpending, looks(lookNo).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futilityLooks(lookNo).BoundaryEfficacySpending, looks(lookNo).BoundaryFutilityEfficacySpending)
                                looks(lookNo).BoundaryEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookNo).BoundaryEfficacySpending.LowBoundZ(stage))
                                looks(lookNo).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookNo).BoundaryFutilityEfficacySpending.HighBoundZ(stage))
                            Case 1
                                looks(lookNo).BoundaryEfficacySpending.HighBoundZ(stage) = effLooks(lookNo).Del(1).EffectiveBoundUp(stage)
                                looks(lookNo).BoundaryFutilityEfficacySpending.LowBoundZ(stage) = effLooks(lookNo).Del(1).EffectiveBoundLow(stage)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, effLooks(lookNo).BoundaryEfficacySpending, looks(lookNo).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futilityLooks(lookNo).BoundaryEfficacySpending, looks(lookNo).BoundaryFutilityEfficacySpending)
                                looks(lookNo).BoundaryEfficacySpending.NominalLevel(stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookNo).BoundaryEfficacySpending.HighBoundZ(stage))
                                looks(lookNo).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookNo).BoundaryFutilityEfficacySpending.LowBoundZ(stage))
                        End Select
                    Next
                Next
            Case 7
                Dim effLooks(lookCount + 1) As BoundaryCalculator.LookType
                Dim futilityLooks(lookCount + 1) As BoundaryCalculator.LookType
                ' Both working sets use ConstantKeyValue(8) as the divisor, as in design case 4.
                CopyEfficacyLooks(lookCount + 1, ConstantKeyValue(8), looks, effLooks)
                CopyFutilityEfficacyLooks(lookCount + 1, ConstantKeyValue(8), looks, futilityLooks)
                ReDim overlapCounts(looks(0).NumStages)
                For index = 0 To looks(0).NumStages
                    overlapCounts(index) = 0
                Next
                ' Same overlap counting as design case 4, but driven by ComputeLookBoundaries
                ' instead of ComputeSpendingTables.
                If futilityLooks(0).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    BoundaryCalculator.ComputeLookBoundaries(1, effLooks, futilityLooks, overlapCounts, panel)
                    For lookNo = 0 To endIndex
                        For index = 1 To looks(0).NumStages - 1
                            If Not (effLooks(lookNo).Del(1).EffectiveBoundLow(index) < ConstantKeyValue(5)) Then
                                Exit For
                            End If
                            overlapCounts(lookNo) += 1
                            ' Each increment rebuilds the bounds with ComputeLookBoundaries before
                            ' the next interim stage is tested.
                            BoundaryCalculator.ComputeLookBoundaries(1, effLooks, futilityLooks, overlapCounts, panel)
                        Next
                    Next
                Else
                    BoundaryCalculator.ComputeLookBoundaries(1, effLooks, futilityLooks, overlapCounts, panel)
                End If
                For copyIndex As Integer = 0 To lookCount + 1
                    looks(copyIndex) = CType(effLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    ' Sides is set to the two-sided value, matching design case 4, the other
                    ' symmetric futility design.
                    looks(copyIndex).Sides = ConstantKeyValue(8)
                Next
                For lookNo = 0 To endIndex
                    For stage = 1 To looks(lookNo).NumStages
                        looks(lookNo).BoundaryEfficacySpending.HighBoundZ(stage) = effLooks(lookNo).Del(1).EffectiveBoundUp(stage)
                        looks(lookNo).BoundaryFutilityEfficacySpending.LowBoundZ(stage) = effLooks(lookNo).Del(1).EffectiveBoundLow(stage)
                        looks(lookNo).BoundaryHarmSpending.LowBoundZ(stage) = -effLooks(lookNo).Del(1).EffectiveBoundUp(stage)
                        looks(lookNo).BoundaryFutilityHarmSpending.HighBoundZ(stage) = -effLooks(lookNo).Del(1).EffectiveBoundLow(stage)
                        BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, effLooks(lookNo).BoundaryEfficacySpending, looks(lookNo).BoundaryEfficacySpending)
                        BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, futilityLooks(lookNo).BoundaryEfficacySpending, looks(lookNo).BoundaryFutilityEfficacySpending)
                        looks(lookNo).BoundaryEfficacySpending.NominalLevel(stage) = effLooks(lookNo).Del(1).AlphaNom(stage)
                        ' Abs makes this level the same for a futility bound of +z or -z, unlike
                        ' the matching line in design case 4.
                        looks(lookNo).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(Abs(effLooks(lookNo).Del(1).EffectiveBoundLow(stage)))
                    Next
                Next
            Case 8
                Dim effLooks(lookCount + 1) As BoundaryCalculator.LookType
                Dim futilityLooks(lookCount + 1) As BoundaryCalculator.LookType
                Dim harmLooks(lookCount + 1) As BoundaryCalculator.LookType
                Dim futilityHarmLooks(lookCount + 1) As BoundaryCalculator.LookType
                ' Four working sets are made, all with the divisor ConstantKeyValue(8), exactly as
                ' in design case 5.
                CopyEfficacyLooks(lookCount + 1, ConstantKeyValue(8), looks, effLooks)
                CopyFutilityEfficacyLooks(lookCount + 1, ConstantKeyValue(8), looks, futilityLooks)
                CopyHarmLooks(lookCount + 1, ConstantKeyValue(8), looks, harmLooks)
                CopyFutilityHarmLooks(lookCount + 1, ConstantKeyValue(8), looks, futilityHarmLooks)
                ReDim overlapCounts(looks(0).NumStages)
                For index = 0 To looks(0).NumStages
                    overlapCounts(index) = 0
                Next
                ' Same paired overlap counting as design case 5, using ComputeLookBoundaries.
                If futilityLooks(0).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    ' Both pairs are built once before the overlap loop, so the first test reads
                    ' bounds computed with a count of zero.
                    BoundaryCalculator.ComputeLookBoundaries(1, effLooks, futilityLooks, overlapCounts, panel)
                    BoundaryCalculator.ComputeLookBoundaries(2, harmLooks, futilityHarmLooks, overlapCounts, panel)
                    For lookNo = 0 To endIndex
                        For index = 1 To looks(0).NumStages - 1
                            Select Case looks(lookNo).BoundaryEfficacySpending.TestDirection
                                Case 0
                                    If (Abs(effLooks(lookNo).Del(1).EffectiveBoundLow(index)) = infinityValue) = False And (Abs(harmLooks(lookNo).Del(1).EffectiveBoundLow(index)) = infinityValue) = False And -effLooks(lookNo).Del(1).EffectiveBoundLow(index) > harmLooks(lookNo).Del(1).EffectiveBoundLow(index) Then
                                        overlapCounts(lookNo) += 1
                                        BoundaryCalculator.ComputeLookBoundaries(1, effLooks, futilityLooks, overlapCounts, panel)
                                        BoundaryCalculator.ComputeLookBoundaries(2, harmLooks, futilityHarmLooks, overlapCounts, panel)
                                    Else
                                        Exit For
                                    End If
                                Case 1
                                    If (Abs(effLooks(lookNo).Del(1).EffectiveBoundLow(index)) = infinityValue) = False And (Abs(harmLooks(lookNo).Del(1).EffectiveBoundLow(index)) = infinityValue) = False And effLooks(lookNo).Del(1).EffectiveBoundLow(index) < -harmLooks(lookNo).Del(1).EffectiveBoundLow(index) Then
                                        overlapCounts(lookNo) += 1
                                        BoundaryCalculator.ComputeLookBoundaries(1, effLooks, futilityLooks, overlapCounts, panel)
                                        BoundaryCalculator.ComputeLookBoundaries(2, harmLooks, futilityHarmLooks, overlapCounts, panel)
                                    Else
                                        Exit For
                                    End If
                            End Select
                        Next
                    Next
                Else
                    BoundaryCalculator.ComputeLookBoundaries(1, effLooks, futilityLooks, overlapCounts, panel)
                    BoundaryCalculator.ComputeLookBoundaries(2, harmLooks, futilityHarmLooks, overlapCounts, panel)
                End If
                ' The clone-back restores the hypothesis, alpha and beta from the Hold fields and
                ' sets the one-sided Sides, the same steps as in design case 5.
                For copyIndex As Integer = 0 To lookCount + 1
                    looks(copyIndex) = CType(effLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    looks(copyIndex).Sides = ConstantKeyValue(0)
                Next
                For lookNo = 0 To endIndex
                    For stage = 1 To looks(lookNo).NumStages
                        Select Case looks(lookNo).BoundaryEfficacySpending.TestDirection
                            Case 0
                                ' These stage copies match design case 5 line for line, so the two
                                ' designs place bounds, spending and nominal levels the same way.
                                looks(lookNo).BoundaryEfficacySpending.LowBoundZ(stage) = -effLooks(lookNo).Del(1).EffectiveBoundUp(stage)
                                looks(lookNo).BoundaryFutilityEfficacySpending.HighBoundZ(stage) = -effLooks(lookNo).Del(1).EffectiveBoundLow(stage)
                                looks(lookNo).BoundaryHarmSpending.HighBoundZ(stage) = harmLooks(lookNo).Del(1).EffectiveBoundUp(stage)
                                looks(lookNo).BoundaryFutilityHarmSpending.LowBoundZ(stage) = harmLooks(lookNo).Del(1).EffectiveBoundLow(stage)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, effLooks(lookNo).BoundaryEfficacySpending, looks(lookNo).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futilityLooks(lookNo).BoundaryEfficacySpending, looks(lookNo).BoundaryFutilityEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, harmLooks(lookNo).BoundaryEfficacySpending, looks(lookNo).BoundaryHarmSpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futilityHarmLooks(lookNo).BoundaryEfficacySpending, looks(lookNo).BoundaryFutilityHarmSpending)
                                BoundaryCalculator.SumSpending(stage, looks(lookNo).BoundaryHarmSpending, looks(lookNo).BoundaryEfficacySpending, looks(lookNo).BoundaryEfficacySpending)
                                BoundaryCalculator.SumSpending(stage, looks(lookNo).BoundaryFutilityEfficacySpending, looks(lookNo).BoundaryFutilityHarmSpending, looks(lookNo).BoundaryFutilityEfficacySpending)
                                looks(lookNo).BoundaryEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookNo).BoundaryEfficacySpending.LowBoundZ(stage))
                                looks(lookNo).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookNo).BoundaryFutilityEfficacySpending.HighBoundZ(stage))
                                looks(lookNo).BoundaryHarmSpending.NominalLevel(stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookNo).BoundaryHarmSpending.HighBoundZ(stage))
                                looks(lookNo).BoundaryFutilityHarmSpending.NominalLevel(stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookNo).BoundaryFutilityHarmSpending.LowBoundZ(stage))
                            Case 1
                                looks(lookNo).BoundaryEfficacySpending.HighBoundZ(stage) = effLooks(lookNo).Del(1).EffectiveBoundUp(stage)
                                looks(lookNo).BoundaryFutilityEfficacySpending.LowBoundZ(stage) = effLooks(lookNo).Del(1).EffectiveBoundLow(stage)
                                looks(lookNo).BoundaryHarmSpending.LowBoundZ(stage) = -harmLooks(lookNo).Del(1).EffectiveBoundUp(stage)
                                looks(lookNo).BoundaryFutilityHarmSpending.HighBoundZ(stage) = -harmLooks(lookNo).Del(1).EffectiveBoundLow(stage)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, effLooks(lookNo).BoundaryEfficacySpending, looks(lookNo).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futilityLooks(lookNo).BoundaryEfficacySpending, looks(lookNo).BoundaryFutilityEfficacySpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, harmLooks(lookNo).BoundaryEfficacySpending, looks(lookNo).BoundaryHarmSpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futilityHarmLooks(lookNo).BoundaryEfficacySpending, looks(lookNo).BoundaryFutilityHarmSpending)
                                BoundaryCalculator.SumSpending(stage, looks(lookNo).BoundaryEfficacySpending, looks(lookNo).BoundaryHarmSpending, looks(lookNo).BoundaryEfficacySpending)
                                BoundaryCalculator.SumSpending(stage, looks(lookNo).BoundaryFutilityHarmSpending, looks(lookNo).BoundaryFutilityEfficacySpending, looks(lookNo).BoundaryFutilityEfficacySpending)
                                looks(lookNo).BoundaryEfficacySpending.NominalLevel(stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookNo).BoundaryEfficacySpending.HighBoundZ(stage))
                                looks(lookNo).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookNo).BoundaryFutilityEfficacySpending.LowBoundZ(stage))
                                looks(lookNo).BoundaryHarmSpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookNo).BoundaryHarmSpending.LowBoundZ(stage))
                                looks(lookNo).BoundaryFutilityHarmSpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookNo).BoundaryFutilityHarmSpending.HighBoundZ(stage))
                        End Select
                    Next
                Next
        End Select

        ' powerValue1 and powerValue2 are reused by both power calls, so the design values must be
        ' saved before the actual-power call overwrites them.
        finalStage = 0
        ' Both power calls and all reports work on look 0. It is the only look whose stage arrays
        ' and information were filled above.
        lookNo = 0
        ' The first argument selects the table: 1 for design and 0 for actual, matching isDesign
        ' in WritePowerReport.
        ComputePowerTable(1, lookNo, lookCount, looks, finalStage, powerValue1, powerValue2, designExtra1, designExtra2, numSims, panel, meanSettings, powerOption, infinityValue, meanFormat, powerFormat, zFormat, deltaFormat, designTable, rulers, header)
        designPowerA = powerValue1
        designPowerB = powerValue2
        ' powerOption 0 picks the A value and any other number picks B. The same rule is applied
        ' to actual power below.
        If powerOption = 0 Then
            designPower = designPowerA
        Else
            designPower = designPowerB
        End If
        ' When searching (searchType <> 0), stop after design power unless searchTarget = 1 and
        ' design power is strictly above target. With target 0.90 and design power 0.90 the sub
        ' exits, so actual power, sample sizes and reports are skipped.
        If searchType <> 0 AndAlso (searchTarget <> 1 OrElse Not (designPower > targetPower)) Then
            Exit Sub
        End If

        ' The actual-power call reuses the same look, stage counter and output variables as the
        ' design call. Its own table and extra figures go to actualTable and the actual pair.
        ComputePowerTable(0, lookNo, lookCount, looks, finalStage, powerValue1, powerValue2, actualExtra1, actualExtra2, numSims, panel, meanSettings, powerOption, infinityValue, meanFormat, powerFormat, zFormat, deltaFormat, actualTable, rulers, header)
        actualPowerA = powerValue1
        actualPowerB = powerValue2
        If powerOption = 0 Then
            actualPower = actualPowerA
        Else
            actualPower = actualPowerB
        End If
        ' ComputeSampleSizes receives the final stage count in lookNo. lookNo is reset to 0
        ' afterwards so that every report starts from look 0.
        lookNo = looks(0).NumStagesFinal
        ' ComputeSampleSizes receives both power values together with the search settings, the
        ' target power, n1 and n2. It runs only after both power tables have been computed.
        ComputeSampleSizes(sampleSizeResult, solveFor, searchType, targetPower, n1, n2, designPower, actualPower, lookNo, finalStage, looks, testAlpha, boundaryScale, alphaFormat, nFormat, rulers, panelObjects, header)
        ' The page title is placed in header after the sample sizes are solved and before the
        ' first report writer is called.
        header.PageTitleSettings.Title = StringTable.GetText(1237813)
        lookNo = 0
        If showSummary <> 0 Then
            WriteSummaryReport(lookNo, finalStage, lookCount, looks, rulers, infinityValue, nFormat, zFormat, powerFormat, meanFormat, reportItems, header)
        End If
        ' Plot data is built when any of three panel options is set. plotCounts is sized
        ' 0..lookCount first.
        If panelObjects(ConstantHashValue(1740)).ValueArray(0) <> 0 Or panelObjects(ConstantHashValue(1760)).ValueArray(0) <> 0 Or panelObjects(ConstantHashValue(1721)).ValueArray(0) <> 0 Then
            ' ReDim clears any counts from an earlier run before BuildPlotData fills them. When
            ' all three options are zero, plotCounts is returned as the caller passed it.
            ReDim plotCounts(lookCount)
            BuildPlotData(lookNo, groupSeq, subjects, looks, infinityValue, panel, panelObjects, plotCounts)
        End If
        ' This tests groupSeq as it stands. It holds what BuildPlotData left or, when plot data
        ' was skipped, what the caller passed in.
        If groupSeq.NumPlots1 > 0 Then
            ' plotRulers runs from 0 to ConstantHashValue(12) - 1. Only entries 1 and 2 get a
            ' layout here before the array goes to InsertSectionPlots.
            Dim plotRulers(ConstantHashValue(12) - 1) As PassStructures.RulerType
            ArgumentPacker.SetRulerLayoutExtended(plotRulers(1), 2, ConstantKeyValue(11), ConstantKeyValue(50), ConstantKeyValue(5), ConstantKeyValue(5), ConstantKeyValue(5), ConstantKeyValue(5), ConstantKeyValue(5), 0, 0, 0, 0, 0, 0, 0)
            ArgumentPacker.SetRulerLayoutExtended(plotRulers(2), ConstantHashValue(6), ConstantKeyValue(142), ConstantKeyValue(68), ConstantKeyValue(143), ConstantKeyValue(144), ConstantKeyValue(132), ConstantKeyValue(145), ConstantKeyValue(146), 0, 0, 0, 0, 0, 0, 0)
            header.PictureSizeFlag = ConstantHashValue(25)
            header.FirstSectionTitle = 1
            ' plotTitles is replaced with a fresh array of ConstantHashValue(76) entries, which
            ' drops any titles from an earlier run.
            ReDim plotTitles(ConstantHashValue(76) - 1)
            ArgumentPacker.InsertSectionPlots(groupSeq.NumPlots1, StringTable.GetText(1237767), 2, ConstantHashValue(1358), 1, groupSeq.WmfName1, plotSection, plotTitles, plotRulers, sectionList, header)
        End If
        If showBoundaries <> 0 Then
            ' The boundary report also gets sigmaFormat and probFormat, and the detail report gets
            ' testAlpha with the alpha, delta and information formats. The formats differ between
            ' the writers even though most arguments are shared.
            WriteBoundaryReport(lookNo, finalStage, lookCount, looks, rulers, infinityValue, nFormat, zFormat, powerFormat, meanFormat, sigmaFormat, probFormat, reportItems, header)
        End If
        If showDetails <> 0 Then
            WriteDetailReport(lookNo, finalStage, lookCount, looks, rulers, infinityValue, nFormat, zFormat, powerFormat, meanFormat, reportItems, testAlpha, alphaFormat, deltaFormat, infoFormat, header)
        End If
        If showPlotsA <> 0 Then
            ' Boundary plots get testAlpha and spending plots get testBeta in the same argument
            ' position. Each plot writer chooses how many plots to write from the design and the
            ' scale.
            WriteBoundaryPlots(lookNo, lookCount, looks, finalStage, boundaryScale, testAlpha, alphaFormat, nFormat, meanFormat, probFormat, betaFormat, reportItems, rulers, header)
        End If
        If showPlotsB <> 0 Then
            WriteSpendingPlots(lookNo, lookCount, looks, finalStage, boundaryScale, testBeta, alphaFormat, nFormat, meanFormat, probFormat, betaFormat, reportItems, rulers, header)
        End If
        ' Both power reports get powerValue1 and powerValue2 as left by the actual-power call. The
        ' first report also resets finalStage through its rowCount argument.
        WritePowerReport(1, lookNo, lookCount, looks, finalStage, powerValue1, powerValue2, designExtra1, designExtra2, numSims, seedValue, useSeed, panel, meanSettings, powerOption, infinityValue, meanFormat, powerFormat, zFormat, deltaFormat, designTable, rulers, header)
        ' The actual report is written second. Because finalStage is passed as its rowCount,
        ' finalStage leaves this routine equal to lookCount whenever lookCount is at least 1.
        WritePowerReport(0, lookNo, lookCount, looks, finalStage, powerValue1, powerValue2, actualExtra1, actualExtra2, numSims, seedValue, useSeed, panel, meanSettings, powerOption, infinityValue, meanFormat, powerFormat, zFormat, deltaFormat, actualTable, rulers, header)
    End Sub

    ''' <summary>
    ''' Copies one column of results into the output values. errorCode and warningCode are always 0,
    ''' and both limits are always ConstantKeyValue(9).
    ''' </summary>
    Private Sub LoadResultRow(ByRef errorCode As Integer, ByRef warningCode As Integer, ByRef rowIndex As Integer, ByRef lowerLimit As Double, ByRef upperLimit As Double, ByRef value1 As Double, ByRef value2 As Double, ByRef value3 As Double, ByRef value4 As Double, ByRef value5 As Double, ByRef value6 As Double, ByRef probability As Double, ByRef probabilityOut As Double, ByRef results(,) As Double, ByRef complement As Double, ByRef inputs As PassStructures.EquivalenceInputSet)
        ' Both codes are cleared first, and no later step in this routine sets them again.
        errorCode = 0
        warningCode = 0
        ' results is indexed as (row, column), with rowIndex choosing the column. Rows 1 and 2 of
        ' that column go to value1 and value2.
        value1 = results(1, rowIndex)
        value2 = results(2, rowIndex)
        value5 = results(ConstantHashValue(12), rowIndex)
        value6 = results(ConstantHashValue(7), rowIndex)
        ' The probability is rounded half away from zero, then raised to ConstantKeyValue(0) if it
        ' falls below it.
        probability = NumericHelpers.RoundHalfAway(results(ConstantHashValue(15), rowIndex))
        If probability < ConstantKeyValue(0) Then
            probability = ConstantKeyValue(0)
        End If
        ' probabilityOut gets the clamped value, so both probability outputs hold the same number
        ' when the routine returns.
        probabilityOut = probability
        ' complement is ConstantKeyValue(0) minus value6.
        complement = ConstantKeyValue(0) - value6
        lowerLimit = ConstantKeyValue(9)
        upperLimit = ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Builds per-stage sample sizes and information from the overall sizes and InfoPropsAct.
    ''' Sample1Size, Sample2Size and InfoPropsAct must already run to NumStages.
    ''' </summary>
    Private Sub ComputeInformation(ByRef look As BoundaryCalculator.LookType, ByRef varEstType As Integer)
        ' InfoVal and InfoMaxVal are reallocated here. Any contents from the earlier ReDim in
        ' RunMeansDesign or from a previous call are dropped.
        ReDim look.InfoVal(look.NumStages)
        ReDim look.InfoMaxVal(look.NumStages)
        For stage As Integer = 1 To look.NumStages
            ' Worked example: an overall size of 100 and a proportion of 0.5 give 50 at that
            ' stage. Index NumStages is overwritten here too.
            look.Sample1Size(stage) = look.Sample1Size(0) * look.InfoPropsAct(stage)
            look.Sample2Size(stage) = look.Sample2Size(0) * look.InfoPropsAct(stage)
            ' The maximum information depends only on the overall sizes and sigmas, so it is the
            ' same at every stage. InfoVal scales it by the stage proportion.
            Dim meanVariance As Double = ConstantKeyValue(5)
            ' Worked example: sigmas of 10 and 10 with overall sizes of 50 and 50 give 100/50 +
            ' 100/50 = 4, so InfoMaxVal is ConstantKeyValue(0) / 4. When either size is not above
            ' ConstantKeyValue(5), meanVariance keeps ConstantKeyValue(5), fails the next test,
            ' and InfoMaxVal becomes ConstantKeyValue(9).
            If look.Sample1Size(0) > ConstantKeyValue(5) AndAlso look.Sample2Size(0) > ConstantKeyValue(5) Then
                meanVariance = look.Sig1K(0) ^ 2 / look.Sample1Size(0) + look.Sig2K(0) ^ 2 / look.Sample2Size(0)
            End If
            look.InfoMaxVal(stage) = If(meanVariance > ConstantKeyValue(5), ConstantKeyValue(0) / meanVariance, ConstantKeyValue(9))
            look.InfoVal(stage) = look.InfoPropsAct(stage) * look.InfoMaxVal(stage)
        Next
        ' Index 0 mirrors the final stage so that callers can read the maximum without knowing
        ' NumStages.
        look.InfoMaxVal(0) = look.InfoMaxVal(look.NumStages)
    End Sub

    ''' <summary>
    ''' Clones entries 0..count, so target must already be dimensioned to at least count.
    ''' </summary>
    Private Sub CopyLooks(count As Integer, divisor As Double, ByRef source() As BoundaryCalculator.LookType, ByRef target() As BoundaryCalculator.LookType)
        ' Each target entry is replaced by the object Clone returns for the matching source entry.
        ' A count above the upper bound of either array raises an index-out-of-range exception
        ' from the runtime.
        For lookIndex As Integer = 0 To count
            target(lookIndex) = CType(source(lookIndex).Clone(), BoundaryCalculator.LookType)
        Next
    End Sub

    ''' <summary>
    ''' Makes one-sided working copies for the efficacy boundary. Callers pass ConstantKeyValue(0)
    ''' as the divisor for one-sided designs and ConstantKeyValue(8) for two-sided ones.
    ''' </summary>
    Private Sub CopyEfficacyLooks(count As Integer, divisor As Double, ByRef source() As BoundaryCalculator.LookType, ByRef target() As BoundaryCalculator.LookType)
        For lookIndex As Integer = 0 To count
            target(lookIndex) = CType(source(lookIndex).Clone(), BoundaryCalculator.LookType)
            ' Sides is forced to ConstantKeyValue(0) on every copy, so the boundary routines solve
            ' each side as a one-sided problem even in two-sided designs.
            target(lookIndex).Sides = ConstantKeyValue(0)
            ' Worked example: TestAlpha 0.05 with a divisor of 2 becomes 0.025.
            target(lookIndex).TestAlpha = target(lookIndex).TestAlpha / divisor
            target(lookIndex).AlternativeHypo = 2
        Next
    End Sub

    ''' <summary>
    ''' Builds the harm working copies with the same one-sided Sides, divided TestAlpha and
    ''' hypothesis 2 as CopyEfficacyLooks.
    ''' </summary>
    Private Sub CopyHarmLooks(count As Integer, divisor As Double, ByRef source() As BoundaryCalculator.LookType, ByRef target() As BoundaryCalculator.LookType)
        For lookIndex As Integer = 0 To count
            target(lookIndex) = CType(source(lookIndex).Clone(), BoundaryCalculator.LookType)
            target(lookIndex).Sides = ConstantKeyValue(0)
            target(lookIndex).TestAlpha = target(lookIndex).TestAlpha / divisor
            target(lookIndex).AlternativeHypo = 2
            ' The boundary routines work on BoundaryEfficacySpending, so the harm function is
            ' cloned into that slot. Callers read harm results back from
            ' harmLooks(...).BoundaryEfficacySpending and copy them into BoundaryHarmSpending.
            target(lookIndex).BoundaryEfficacySpending = CType(target(lookIndex).BoundaryHarmSpending.Clone(), BoundaryCalculator.SpendingFnType)
        Next
    End Sub

    ''' <summary>
    ''' Builds the futility working copies with one-sided Sides and hypothesis 2. TestAlpha is taken
    ''' from beta rather than from alpha.
    ''' </summary>
    Private Sub CopyFutilityEfficacyLooks(count As Integer, divisor As Double, ByRef source() As BoundaryCalculator.LookType, ByRef target() As BoundaryCalculator.LookType)
        For lookIndex As Integer = 0 To count
            target(lookIndex) = CType(source(lookIndex).Clone(), BoundaryCalculator.LookType)
            target(lookIndex).Sides = ConstantKeyValue(0)
            ' Futility spending runs on beta: TestAlpha is taken from TestBeta divided by the
            ' divisor.
            target(lookIndex).TestAlpha = target(lookIndex).TestBeta / divisor
            target(lookIndex).AlternativeHypo = 2
            ' Same slot swap as CopyHarmLooks, applied to the efficacy-side futility function.
            target(lookIndex).BoundaryEfficacySpending = CType(target(lookIndex).BoundaryFutilityEfficacySpending.Clone(), BoundaryCalculator.SpendingFnType)
        Next
    End Sub

    ''' <summary>
    ''' Builds the working copies for the harm-side futility boundary, using the same beta-based
    ''' TestAlpha as CopyFutilityEfficacyLooks.
    ''' </summary>
    Private Sub CopyFutilityHarmLooks(count As Integer, divisor As Double, ByRef source() As BoundaryCalculator.LookType, ByRef target() As BoundaryCalculator.LookType)
        For lookIndex As Integer = 0 To count
            target(lookIndex) = CType(source(lookIndex).Clone(), BoundaryCalculator.LookType)
            target(lookIndex).Sides = ConstantKeyValue(0)
            ' Example: a TestBeta of 0.2 with a divisor of 2 gives each copy a TestAlpha of 0.1,
            ' and the TestAlpha the clone carried is overwritten.
            target(lookIndex).TestAlpha = target(lookIndex).TestBeta / divisor
            target(lookIndex).AlternativeHypo = 2
            ' Same slot swap, applied to the harm-side futility function.
            target(lookIndex).BoundaryEfficacySpending = CType(target(lookIndex).BoundaryFutilityHarmSpending.Clone(), BoundaryCalculator.SpendingFnType)
        Next
    End Sub

    ''' <summary>
    ''' The variance is computed only when sampleSize is above ConstantKeyValue(5), and is set to
    ''' ConstantKeyValue(5) otherwise.
    ''' </summary>
    Private Function InformationFromVariance(proportion As Double, sampleSize As Double) As Double
        Dim variance As Double
        If sampleSize > ConstantKeyValue(5) Then
            variance = proportion * (ConstantKeyValue(0) - proportion) / sampleSize
        Else
            variance = ConstantKeyValue(5)
        End If
        Dim information As Double
        ' The reciprocal is taken only for a variance above ConstantKeyValue(5). Otherwise
        ' ConstantKeyValue(9) is returned, so there is never a division by that value.
        If variance > ConstantKeyValue(5) Then
            ' The result is the reciprocal of the variance, so halving the variance doubles the
            ' information returned.
            information = ConstantKeyValue(0) / variance
        Else
            information = ConstantKeyValue(9)
        End If
        Return information
    End Function

    ''' <summary>
    ''' Designs with a separate harm boundary (cases 2, 5 and 8) write three boundary plots when
    ''' boundaryScale is 0 and one otherwise. All other designs write one plot of type 0.
    ''' </summary>
    Private Sub WriteBoundaryPlots(ByRef lookNo As Integer, ByRef lookCount As Integer, ByRef looks() As BoundaryCalculator.LookType, ByRef finalStage As Integer, ByRef boundaryScale As Integer, ByRef testAlpha As Double, ByRef alphaFormat As String, ByRef nFormat As String, ByRef meanFormat As String, ByRef probFormat As String, ByRef betaFormat As String, ByRef reportItems() As Object, ByRef rulers() As PassStructures.RulerType, ByRef header As PassStructures.HeType)
        Dim plotType As Integer
        ' A GSDesign outside 1..9 matches no case, so no boundary plot is written.
        Select Case looks(0).GSDesign - 1
            Case 0
                ' Plot type 0 is the single type used by the six designs that have no separate
                ' harm boundary.
                plotType = 0
                WriteBoundaryPlot(plotType, lookNo, lookCount, looks, finalStage, boundaryScale, testAlpha, alphaFormat, nFormat, meanFormat, probFormat, betaFormat, reportItems, rulers, header)
            Case 1
                plotType = 0
                WriteBoundaryPlot(plotType, lookNo, lookCount, looks, finalStage, boundaryScale, testAlpha, alphaFormat, nFormat, meanFormat, probFormat, betaFormat, reportItems, rulers, header)
            Case 2
                If boundaryScale = 0 Then
                    plotType = 1
                    WriteBoundaryPlot(plotType, lookNo, lookCount, looks, finalStage, boundaryScale, testAlpha, alphaFormat, nFormat, meanFormat, probFormat, betaFormat, reportItems, rulers, header)
                    plotType = 2
                    WriteBoundaryPlot(plotType, lookNo, lookCount, looks, finalStage, boundaryScale, testAlpha, alphaFormat, nFormat, meanFormat, probFormat, betaFormat, reportItems, rulers, header)
                    plotType = ConstantHashValue(12)
                    WriteBoundaryPlot(plotType, lookNo, lookCount, looks, finalStage, boundaryScale, testAlpha, alphaFormat, nFormat, meanFormat, probFormat, betaFormat, reportItems, rulers, header)
                Else
                    plotType = 1
                    WriteBoundaryPlot(plotType, lookNo, lookCount, looks, finalStage, boundaryScale, testAlpha, alphaFormat, nFormat, meanFormat, probFormat, betaFormat, reportItems, rulers, header)
                End If
            Case 3
                plotType = 0
                WriteBoundaryPlot(plotType, lookNo, lookCount, looks, finalStage, boundaryScale, testAlpha, alphaFormat, nFormat, meanFormat, probFormat, betaFormat, reportItems, rulers, header)
            Case 4
                plotType = 0
                WriteBoundaryPlot(plotType, lookNo, lookCount, looks, finalStage, boundaryScale, testAlpha, alphaFormat, nFormat, meanFormat, probFormat, betaFormat, reportItems, rulers, header)
            Case 5
                If boundaryScale = 0 Then
                    plotType = 1
                    WriteBoundaryPlot(plotType, lookNo, lookCount, looks, finalStage, boundaryScale, testAlpha, alphaFormat, nFormat, meanFormat, probFormat, betaFormat, reportItems, rulers, header)
                    plotType = 2
                    WriteBoundaryPlot(plotType, lookNo, lookCount, looks, finalStage, boundaryScale, testAlpha, alphaFormat, nFormat, meanFormat, probFormat, betaFormat, reportItems, rulers, header)
                    plotType = ConstantHashValue(12)
                    WriteBoundaryPlot(plotType, lookNo, lookCount, looks, finalStage, boundaryScale, testAlpha, alphaFormat, nFormat, meanFormat, probFormat, betaFormat, reportItems, rulers, header)
                Else
                    plotType = 1
                    WriteBoundaryPlot(plotType, lookNo, lookCount, looks, finalStage, boundaryScale, testAlpha, alphaFormat, nFormat, meanFormat, probFormat, betaFormat, reportItems, rulers, header)
                End If
            Case 6
                plotType = 0
                WriteBoundaryPlot(plotType, lookNo, lookCount, looks, finalStage, boundaryScale, testAlpha, alphaFormat, nFormat, meanFormat, probFormat, betaFormat, reportItems, rulers, header)
            Case 7
                plotType = 0
                WriteBoundaryPlot(plotType, lookNo, lookCount, looks, finalStage, boundaryScale, testAlpha, alphaFormat, nFormat, meanFormat, probFormat, betaFormat, reportItems, rulers, header)
            Case 8
                If boundaryScale = 0 Then
                    plotType = 1
                    WriteBoundaryPlot(plotType, lookNo, lookCount, looks, finalStage, boundaryScale, testAlpha, alphaFormat, nFormat, meanFormat, probFormat, betaFormat, reportItems, rulers, header)
                    plotType = 2
                    WriteBoundaryPlot(plotType, lookNo, lookCount, looks, finalStage, boundaryScale, testAlpha, alphaFormat, nFormat, meanFormat, probFormat, betaFormat, reportItems, rulers, header)
                    plotType = ConstantHashValue(12)
                    WriteBoundaryPlot(plotType, lookNo, lookCount, looks, finalStage, boundaryScale, testAlpha, alphaFormat, nFormat, meanFormat, probFormat, betaFormat, reportItems, rulers, header)
                Else
                    plotType = 1
                    WriteBoundaryPlot(plotType, lookNo, lookCount, looks, finalStage, boundaryScale, testAlpha, alphaFormat, nFormat, meanFormat, probFormat, betaFormat, reportItems, rulers, header)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Same grouping as WriteBoundaryPlots, but harm designs on scale 0 write two spending plots
    ''' instead of three.
    ''' </summary>
    Private Sub WriteSpendingPlots(ByRef lookNo As Integer, ByRef lookCount As Integer, ByRef looks() As BoundaryCalculator.LookType, ByRef finalStage As Integer, ByRef boundaryScale As Integer, ByRef testBeta As Double, ByRef alphaFormat As String, ByRef nFormat As String, ByRef meanFormat As String, ByRef probFormat As String, ByRef betaFormat As String, ByRef reportItems() As Object, ByRef rulers() As PassStructures.RulerType, ByRef header As PassStructures.HeType)
        Dim plotType As Integer
        ' As in WriteBoundaryPlots, a GSDesign outside 1..9 writes no spending plot.
        Select Case looks(0).GSDesign - 1
            Case 0
                plotType = 0
                WriteSpendingPlot(plotType, lookNo, lookCount, looks, finalStage, boundaryScale, testBeta, alphaFormat, nFormat, meanFormat, probFormat, betaFormat, reportItems, rulers, header)
            Case 1
                plotType = 0
                WriteSpendingPlot(plotType, lookNo, lookCount, looks, finalStage, boundaryScale, testBeta, alphaFormat, nFormat, meanFormat, probFormat, betaFormat, reportItems, rulers, header)
            Case 2
                ' Spending plots stop at types 1 and 2. No case writes a ConstantHashValue(12)
                ' spending plot.
                If boundaryScale = 0 Then
                    plotType = 1
                    WriteSpendingPlot(plotType, lookNo, lookCount, looks, finalStage, boundaryScale, testBeta, alphaFormat, nFormat, meanFormat, probFormat, betaFormat, reportItems, rulers, header)
                    plotType = 2
                    WriteSpendingPlot(plotType, lookNo, lookCount, looks, finalStage, boundaryScale, testBeta, alphaFormat, nFormat, meanFormat, probFormat, betaFormat, reportItems, rulers, header)
                Else
                    plotType = 1
                    WriteSpendingPlot(plotType, lookNo, lookCount, looks, finalStage, boundaryScale, testBeta, alphaFormat, nFormat, meanFormat, probFormat, betaFormat, reportItems, rulers, header)
                End If
            Case 3
                plotType = 0
                WriteSpendingPlot(plotType, lookNo, lookCount, looks, finalStage, boundaryScale, testBeta, alphaFormat, nFormat, meanFormat, probFormat, betaFormat, reportItems, rulers, header)
            Case 4
                plotType = 0
                WriteSpendingPlot(plotType, lookNo, lookCount, looks, finalStage, boundaryScale, testBeta, alphaFormat, nFormat, meanFormat, probFormat, betaFormat, reportItems, rulers, header)
            Case 5
                If boundaryScale = 0 Then
                    plotType = 1
                    WriteSpendingPlot(plotType, lookNo, lookCount, looks, finalStage, boundaryScale, testBeta, alphaFormat, nFormat, meanFormat, probFormat, betaFormat, reportItems, rulers, header)
                    plotType = 2
                    WriteSpendingPlot(plotType, lookNo, lookCount, looks, finalStage, boundaryScale, testBeta, alphaFormat, nFormat, meanFormat, probFormat, betaFormat, reportItems, rulers, header)
                Else
                    plotType = 1
                    WriteSpendingPlot(plotType, lookNo, lookCount, looks, finalStage, boundaryScale, testBeta, alphaFormat, nFormat, meanFormat, probFormat, betaFormat, reportItems, rulers, header)
                End If
            Case 6
                plotType = 0
                WriteSpendingPlot(plotType, lookNo, lookCount, looks, finalStage, boundaryScale, testBeta, alphaFormat, nFormat, meanFormat, probFormat, betaFormat, reportItems, rulers, header)
            Case 7
                plotType = 0
                WriteSpendingPlot(plotType, lookNo, lookCount, looks, finalStage, boundaryScale, testBeta, alphaFormat, nFormat, meanFormat, probFormat, betaFormat, reportItems, rulers, header)
            Case 8
                If boundaryScale = 0 Then
                    plotType = 1
                    WriteSpendingPlot(plotType, lookNo, lookCount, looks, finalStage, boundaryScale, testBeta, alphaFormat, nFormat, meanFormat, probFormat, betaFormat, reportItems, rulers, header)
                    plotType = 2
                    WriteSpendingPlot(plotType, lookNo, lookCount, looks, finalStage, boundaryScale, testBeta, alphaFormat, nFormat, meanFormat, probFormat, betaFormat, reportItems, rulers, header)
                Else
                    plotType = 1
                    WriteSpendingPlot(plotType, lookNo, lookCount, looks, finalStage, boundaryScale, testBeta, alphaFormat, nFormat, meanFormat, probFormat, betaFormat, reportItems, rulers, header)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Writes one power table, either design (isDesign nonzero) or actual (isDesign = 0). Because
    ''' rowCount is ByRef and the caller passes its finalStage here, the caller's finalStage is
    ''' reset to 0 and leaves equal to the number of rows written.
    ''' </summary>
    Private Sub WritePowerReport(ByRef isDesign As Integer, ByRef lookNo As Integer, ByRef lookCount As Integer, ByRef looks() As BoundaryCalculator.LookType, ByRef rowCount As Integer, ByRef powerValue1 As Double, ByRef powerValue2 As Double, ByRef extraValue1 As Double, ByRef extraValue2 As Double, ByRef numSims As Integer, ByRef seedValue As Double, ByRef useSeed As Boolean, ByRef panel As PASS_2025.PanelFrm, ByRef meanSettings As BoundaryCalculator.GSMeanType, ByRef powerOption As Integer, ByRef infinityValue As Double, ByRef meanFormat As String, ByRef powerFormat As String, ByRef zFormat As String, ByRef deltaFormat As String, ByRef table(,) As Object, ByRef rulers() As PassStructures.RulerType, ByRef header As PassStructures.HeType)
        ' delIndex is fixed at 1, the only Del entry RunMeansDesign fills, so the title and the
        ' subheadings read that single difference.
        Dim delIndex As Integer = 1
        ' titleDone guards the heading block together with rowCount. After the first row both are
        ' nonzero.
        Dim titleDone As Integer = 0
        ' rowCount is both the row counter and the value handed back to the caller, so it must
        ' start at 0 for each table.
        rowCount = 0
        ' Rows run 1..lookCount, and each reads table(row, column). The table must therefore have
        ' at least lookCount rows from the matching ComputePowerTable call.
        For row As Integer = 1 To lookCount
            ' This is true only on the first row, so the title and headings are written once per
            ' table.
            If rowCount = 0 Or titleDone = 0 Then
                titleDone = 1
                If isDesign = 0 Then
                    ArgumentPacker.SetReportTitle(StringTable.GetText(1360836), 0, header)
                Else
                    ' The design title appends the difference through CStr, which formats by the
                    ' current culture.
                    ArgumentPacker.SetReportTitle(StringTable.GetText(1367049) & CStr(looks(lookNo).Del(delIndex).Delta), 0, header)
                End If
                ' The simulation count is printed with 0 decimals and is followed by a seed line
                ' built from seedValue and useSeed.
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetText(1367199), 0, TextFormatter.FormatValue(numSims, 0), 0, header, ConstantHashValue(12))
                ArgumentPacker.AddSubheading1Indexed(PseudoRandom.DescribeSeed(seedValue, useSeed, StringTable.GetText(1366806)), 2, header, ConstantHashValue(12))
                BoundaryCalculator.ValidateLookupBindings(looks(0), header)
                BoundaryCalculator.ValidateLookupDesign(powerOption, looks(0), header)
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetText(1366895), 0, looks(0).AltHypoStr, 0, header, ConstantHashValue(12))
                ' In the actual table both mean lines show SecondMoment, and the difference line
                ' shows fixed text instead of a number.
                If isDesign = 0 Then
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetText(1364948), 0, looks(0).Del(delIndex).SecondMoment, 0, header, ConstantHashValue(12))
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetText(1387595), 0, looks(0).Del(delIndex).SecondMoment, 0, header, ConstantHashValue(12))
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetText(1387771), 0, StringTable.GetText(1387733), 0, header, ConstantHashValue(12))
                Else
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetText(1364948), 0, looks(0).Del(delIndex).FirstMoment, 0, header, ConstantHashValue(12))
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetText(1387595), 0, looks(0).Del(delIndex).SecondMoment, 0, header, ConstantHashValue(12))
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetText(1387771), 0, looks(0).Del(delIndex).Delta, 0, header, ConstantHashValue(12))
                End If
                ' Column headings depend on the design. Case 0 gets two four-column rows, cases 1,
                ' 2, 3 and 6 get a four-column and a six-column row, and cases 4, 5, 7 and 8 get
                ' seven-, nine- and ten-column rows.
                Select Case looks(0).GSDesign - 1
                    Case 0
                        ArgumentPacker.AddColumnTitlesFour("", 0, "", 0, StringTable.GetText(1387735), 0, StringTable.GetText(1387805), 0, header)
                        ArgumentPacker.AddColumnTitlesFour(StringTable.GetText(1387798), 0, StringTable.GetText(1387788), 0, StringTable.GetText(1387805), 0, StringTable.GetText(1387790), 0, header)
                    Case 1, 2
                        ' GSDesign is 1-based, so GSDesign = 2 matches the first branch of this
                        ' case (GSDesign - 1 = 1). Setting AlternativeHypo here changes the
                        ' caller's looks(0), and the change outlives this report.
                        If looks(0).GSDesign = 2 Then
                            looks(0).AlternativeHypo = 2
                        End If
                        ArgumentPacker.AddColumnTitlesFour("", 0, "", 0, StringTable.GetText(1386257), 0, StringTable.GetText(1384924), 0, header)
                        ArgumentPacker.AddColumnTitlesSix(StringTable.GetText(1387798), 0, StringTable.GetText(1387788), 0, StringTable.GetText(1387805), 0, StringTable.GetText(1387790), 0, StringTable.GetText(1387805), 0, StringTable.GetText(1387790), 0, header)
                    Case 3
                        ArgumentPacker.AddColumnTitlesFour("", 0, "", 0, StringTable.GetText(1385125), 0, StringTable.GetText(1385098), 0, header)
                        ArgumentPacker.AddColumnTitlesSix(StringTable.GetText(1387798), 0, StringTable.GetText(1387788), 0, StringTable.GetText(1387805), 0, StringTable.GetText(1387790), 0, StringTable.GetText(1387805), 0, StringTable.GetText(1387790), 0, header)
                    Case 4, 5
                        ' Changes looks(0).AlternativeHypo in the caller's array. The heading
                        ' chosen just below depends on it.
                        If looks(0).GSDesign = ConstantHashValue(15) Then
                            looks(0).AlternativeHypo = 2
                        End If
                        ' With AlternativeHypo 2 one pair of group headings is used, and any other
                        ' value uses the second pair.
                        If looks(0).AlternativeHypo = 2 Then
                            ArgumentPacker.AddColumnTitlesSeven("", 0, "", 0, StringTable.GetText(1392537), 0, "", 0, "", 0, "", 0, StringTable.GetText(1392517), 0, header)
                        Else
                            ArgumentPacker.AddColumnTitlesSeven("", 0, "", 0, StringTable.GetText(1392608), 0, "", 0, "", 0, "", 0, StringTable.GetText(1392597), 0, header)
                        End If
                        ArgumentPacker.AddColumnTitlesNine("", 0, "", 0, StringTable.GetText(1386257), 0, "", 0, StringTable.GetText(1390645), 0, "", 0, StringTable.GetText(1390714), 0, "", 0, StringTable.GetText(1378741), 0, header)
                        ArgumentPacker.AddColumnTitlesTen(StringTable.GetText(1387798), 0, StringTable.GetText(1387788), 0, StringTable.GetText(1377803), 0, StringTable.GetText(1377965), 0, StringTable.GetText(1377803), 0, StringTable.GetText(1377965), 0, StringTable.GetText(1377803), 0, StringTable.GetText(1377965), 0, StringTable.GetText(1377803), 0, StringTable.GetText(1377965), 0, header)
                    Case 6
                        ArgumentPacker.AddColumnTitlesFour("", 0, "", 0, StringTable.GetText(1385125), 0, StringTable.GetText(1385098), 0, header)
                        ArgumentPacker.AddColumnTitlesSix(StringTable.GetText(1387798), 0, StringTable.GetText(1387788), 0, StringTable.GetText(1387805), 0, StringTable.GetText(1387790), 0, StringTable.GetText(1387805), 0, StringTable.GetText(1387790), 0, header)
                    Case 7, 8
                        ' Same side effect on looks(0).AlternativeHypo as in the earlier branch.
                        ' The value tested is the 1-based GSDesign.
                        If looks(0).GSDesign = ConstantHashValue(24) Then
                            looks(0).AlternativeHypo = 2
                        End If
                        If looks(0).AlternativeHypo = 2 Then
                            ArgumentPacker.AddColumnTitlesSeven("", 0, "", 0, StringTable.GetText(1392537), 0, "", 0, "", 0, "", 0, StringTable.GetText(1392517), 0, header)
                        Else
                            ArgumentPacker.AddColumnTitlesSeven("", 0, "", 0, StringTable.GetText(1392608), 0, "", 0, "", 0, "", 0, StringTable.GetText(1392597), 0, header)
                        End If
                        ArgumentPacker.AddColumnTitlesNine("", 0, "", 0, StringTable.GetText(1386257), 0, "", 0, StringTable.GetText(1390645), 0, "", 0, StringTable.GetText(1390714), 0, "", 0, StringTable.GetText(1378741), 0, header)
                        ArgumentPacker.AddColumnTitlesTen(StringTable.GetText(1387798), 0, StringTable.GetText(1387788), 0, StringTable.GetText(1377803), 0, StringTable.GetText(1377965), 0, StringTable.GetText(1377803), 0, StringTable.GetText(1377965), 0, StringTable.GetText(1377803), 0, StringTable.GetText(1377965), 0, StringTable.GetText(1377803), 0, StringTable.GetText(1377965), 0, header)
                End Select
            End If
            ' Incremented before the row is packed, so after the loop rowCount equals lookCount.
            ' If lookCount is below 1 no title, headings or rows are written, but the footer still
            ' is.
            rowCount += 1
            ' Row packing matches the heading widths: four values for case 0, six for cases 1, 2,
            ' 3 and 6, and ten for cases 4, 5, 7 and 8.
            Select Case looks(0).GSDesign - 1
                Case 0
                    ArgumentPacker.PackConvertedFour(table(row, 0), 0, table(row, 1), 0, table(row, ConstantHashValue(7)), 0, table(row, ConstantHashValue(15)), 0, header, "", 0)
                Case 1, 2
                    ArgumentPacker.PackConvertedSix(table(row, 0), 0, table(row, 1), 0, table(row, ConstantHashValue(7)), 0, table(row, ConstantHashValue(15)), 0, table(row, ConstantHashValue(8)), 0, table(row, ConstantHashValue(6)), 0, header, "", 0)
                Case 3
                    ArgumentPacker.PackConvertedSix(table(row, 0), 0, table(row, 1), 0, table(row, ConstantHashValue(7)), 0, table(row, ConstantHashValue(15)), 0, table(row, ConstantHashValue(8)), 0, table(row, ConstantHashValue(6)), 0, header, "", 0)
                Case 4, 5
                    ArgumentPacker.PackConvertedTen(table(row, 0), 0, table(row, 1), 0, table(row, ConstantHashValue(7)), 0, table(row, ConstantHashValue(15)), 0, table(row, ConstantHashValue(8)), 0, table(row, ConstantHashValue(6)), 0, table(row, ConstantHashValue(24)), 0, table(row, ConstantHashValue(25)), 0, table(row, ConstantHashValue(4)), 0, table(row, ConstantHashValue(3)), 0, header, "", 0)
                Case 6
                    ArgumentPacker.PackConvertedSix(table(row, 0), 0, table(row, 1), 0, table(row, ConstantHashValue(7)), 0, table(row, ConstantHashValue(15)), 0, table(row, ConstantHashValue(8)), 0, table(row, ConstantHashValue(6)), 0, header, "", 0)
                Case 7, 8
                    ArgumentPacker.PackConvertedTen(table(row, 0), 0, table(row, 1), 0, table(row, ConstantHashValue(7)), 0, table(row, ConstantHashValue(15)), 0, table(row, ConstantHashValue(8)), 0, table(row, ConstantHashValue(6)), 0, table(row, ConstantHashValue(24)), 0, table(row, ConstantHashValue(25)), 0, table(row, ConstantHashValue(4)), 0, table(row, ConstantHashValue(3)), 0, header, "", 0)
            End Select
        Next
        ArgumentPacker.AddFooter1Indexed(StringTable.GetText(1378110), 0, header, 0)
        ' powerOption 1 gets fixed footer text. Any other value appends extraValue1 formatted by
        ' CStr.
        If powerOption = 1 Then
            ' Each footer branch first adds an empty line and then its own text.
            ArgumentPacker.AddFooter1Indexed("", 0, header, 0)
            ArgumentPacker.AddFooter1Indexed(StringTable.GetText(1378123), 0, header, 0)
        Else
            ArgumentPacker.AddFooter1Indexed("", 0, header, 0)
            ArgumentPacker.AddFooter1Indexed(StringTable.GetText(1378288) & CStr(extraValue1), 0, header, 0)
        End If
        ArgumentPacker.FinishReportTable(header, 1, -1, "", "", 0, PASS_2025.Enums._Precision.Zero, ConstantTriStateValue(0), ConstantTriStateValue(1), ConstantTriStateValue(2), 1, ConstantTriStateValue(2), ConstantTriStateValue(2), ConstantTriStateValue(2), ConstantTriStateValue(2), ConstantTriStateValue(1), ConstantTriStateValue(1), ConstantTriStateValue(1), ConstantTriStateValue(2), ConstantTriStateValue(2))
    End Sub

    ''' <summary>
    ''' Returns "" for stages up to lastStage, and the formatted value beyond it. Nothing is
    ''' returned when the value equals ConstantKeyValue(9), so callers must tell Nothing apart from
    ''' "". Example: lastStage 2 and stage 3 give the formatted value.
    ''' </summary>
    Private Function FormatIfBeyond(ByRef stage As Integer, ByRef lastStage As Integer, ByRef value As Double, ByRef pattern As String) As String
        ' result starts as Nothing, and only the two branches below replace it.
        Dim result As String = Nothing
        ' The test is inclusive, so a lastStage of 2 with a stage of 2 gives an empty string.
        If stage <= lastStage Then
            result = ""
        ElseIf value <> ConstantKeyValue(9) Then
            result = TextFormatter.FormatWithPattern(value, pattern)
        End If
        Return result
    End Function

    ''' <summary>
    ''' Sets the up or down direction of each boundary line for the chart, keyed by design and
    ''' hypothesis.
    ''' </summary>
    Private Sub SetLineDirections(ByRef parms As ChartModel.SpInParmsType, ByRef looks() As BoundaryCalculator.LookType)
        With parms.GSParms
            ' altHypo reads looks(0).AlternativeHypo as it stands at call time. WritePowerReport
            ' can set it to 2 for some designs, so the lines chosen here depend on whether that
            ' report ran first.
            Dim altHypo As Integer = looks(0).AlternativeHypo
            ' Cases 1, 4 and 7 set fixed directions. The other cases flip between hypothesis 1 and
            ' 2, and for any other hypothesis they leave LineUpDown unchanged.
            Select Case looks(0).GSDesign - 1
                Case 0
                    Select Case altHypo
                        Case 1
                            ' Within one case, hypotheses 1 and 2 give opposite values for each
                            ' line they set.
                            .LineUpDown(2) = 0
                        Case 2
                            .LineUpDown(2) = 1
                    End Select
                Case 1
                    ' Each fixed case uses the same values as hypothesis 2 of the design after it:
                    ' case 1 matches case 2, case 4 matches case 5, and case 7 matches case 8.
                    .LineUpDown(2) = 1
                    .LineUpDown(ConstantHashValue(12)) = 0
                Case 2
                    Select Case altHypo
                        Case 1
                            .LineUpDown(2) = 0
                            .LineUpDown(ConstantHashValue(12)) = 1
                        Case 2
                            .LineUpDown(2) = 1
                            .LineUpDown(ConstantHashValue(12)) = 0
                    End Select
                Case 3
                    Select Case altHypo
                        Case 1
                            .LineUpDown(2) = 0
                            .LineUpDown(ConstantHashValue(7)) = 1
                        Case 2
                            .LineUpDown(2) = 1
                            .LineUpDown(ConstantHashValue(7)) = 0
                    End Select
                Case 4
                    .LineUpDown(2) = 1
                    .LineUpDown(ConstantHashValue(7)) = 0
                    .LineUpDown(ConstantHashValue(12)) = 0
                    .LineUpDown(ConstantHashValue(15)) = 1
                Case 5
                    Select Case altHypo
                        Case 1
                            .LineUpDown(2) = 0
                            .LineUpDown(ConstantHashValue(7)) = 1
                            .LineUpDown(ConstantHashValue(12)) = 1
                            .LineUpDown(ConstantHashValue(15)) = 0
                        Case 2
                            .LineUpDown(2) = 1
                            .LineUpDown(ConstantHashValue(7)) = 0
                            .LineUpDown(ConstantHashValue(12)) = 0
                            .LineUpDown(ConstantHashValue(15)) = 1
                    End Select
                Case 6
                    Select Case altHypo
                        Case 1
                            .LineUpDown(ConstantHashValue(7)) = 1
                        Case 2
                            .LineUpDown(ConstantHashValue(7)) = 0
                    End Select
                Case 7
                    .LineUpDown(ConstantHashValue(7)) = 0
                    .LineUpDown(ConstantHashValue(15)) = 1
                Case 8
                    Select Case altHypo
                        Case 1
                            .LineUpDown(ConstantHashValue(7)) = 1
                            .LineUpDown(ConstantHashValue(15)) = 0
                        Case 2
                            .LineUpDown(ConstantHashValue(7)) = 0
                            .LineUpDown(ConstantHashValue(15)) = 1
                    End Select
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Copies the design scalars and the four spending functions. Per-stage sizes, sigmas and
    ''' information are not copied.
    ''' </summary>
    Private Sub CopyLookSettings(ByRef source As BoundaryCalculator.LookType, ByRef target As BoundaryCalculator.LookType)
        ' Only the scalars listed here move. DeltaDesign, Del, the Hold fields and the sample,
        ' sigma and information arrays stay as the target already had them.
        target.GSDesign = source.GSDesign
        target.NumStages = source.NumStages
        target.NumStagesData = source.NumStagesData
        target.AlternativeHypo = source.AlternativeHypo
        target.Sides = source.Sides
        target.TestAlpha = source.TestAlpha
        target.TestBeta = source.TestBeta
        ' Each spending function is copied from source to target with CopySpendingFunction before
        ' any allocation runs.
        BoundaryCalculator.CopySpendingFunction(source.BoundaryEfficacySpending, target.BoundaryEfficacySpending)
        BoundaryCalculator.CopySpendingFunction(source.BoundaryHarmSpending, target.BoundaryHarmSpending)
        BoundaryCalculator.CopySpendingFunction(source.BoundaryFutilityEfficacySpending, target.BoundaryFutilityEfficacySpending)
        BoundaryCalculator.CopySpendingFunction(source.BoundaryFutilityHarmSpending, target.BoundaryFutilityHarmSpending)
        ' Allocation runs after the copy on both sides, so target is sized to the NumStages it
        ' just received. Source, which is looks(0) in RunMeansDesign, is resized as well.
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
