' Builds a stopping design for comparing two means over several stages and writes its report,
' using the panel objects as the only source of settings. RunGroupSequentialMeansDesign drives the
' whole run. It fills look 0 of the looks array, copies its settings to the later looks, hands
' prepared copies to BoundaryCalculator, then folds the returned bounds, cumulative spending and
' nominal levels back into look 0 before calling the report writers. The CopyLooksFor* helpers
' prepare those copies by moving one spending function into the efficacy slot and rescaling
' TestAlpha, and the Hold fields let the caller restore the original values afterwards. The design
' code (1 to 9) chosen early steers the boundary step, the limit-section writers, the summary
' report and SetPlotLineDirections.
Partial Module GroupSequentialDesigner3
    ''' <summary>
    ''' Runs in a fixed order: read settings and build formats, set up look 0, load spending
    ''' settings through qnz and stop on an error message, set information proportions and sample
    ''' sizes, compute boundaries for the chosen design, solve the upper and lower passes with hvi,
    ''' then write the report sections. Nearly every parameter is ByRef, and the caller reads
    ''' results back from them, for example chosenResult, errorMessage and the format strings. When
    ''' the method returns early, outputs assigned after the stopping point keep the values the
    ''' caller passed in.
    ''' </summary>
    Private Sub RunGroupSequentialMeansDesign(ByRef checkEnabled As Integer, ByRef targetValue As Double, ByRef checkMode As Integer, ByRef reportOption As Integer, ByRef mean1 As Double, ByRef mean2 As Double, ByRef margin As Double, ByRef sigma1 As Double, ByRef sigma2 As Double, ByRef alpha As Double, ByRef n1 As Double, ByRef n2 As Double, ByRef lowResult1 As Double, ByRef lowResult2 As Double, ByRef result1 As Double, ByRef result2 As Double, ByRef chosenResult As Double, ByRef chosenLowResult As Double, ByRef missingValue As Double, ByRef decimals As Double, ByRef mean1Copy As Double, ByRef looks() As BoundaryCalculator.LookType, ByRef numStages As Integer, ByRef firstLook As Integer, ByRef lookIndex As Integer, ByRef lastLook As Integer, ByRef maxIterations As Integer, ByRef pValue As Double, ByRef showPValue As Boolean, ByRef extraLooks() As Integer, ByRef subjectFlags() As Integer, ByRef errorMessage As String, ByRef sidesCode As Integer, ByRef showBounds As Integer, ByRef showProbabilities As Integer, ByRef showDetails As Integer, ByRef showLimitPlots As Integer, ByRef showLimitTables As Integer, ByRef panelObjects() As PassStructures.PanelObjType, ByRef reportObjects() As Object, ByRef plotCount As Integer, ByRef reportCount As Integer, ByRef sections() As PassStructures.SectionListType, ByRef boundScale As Integer, ByRef solveFor As Integer, ByRef alphaFormat As String, ByRef sampleFormat As String, ByRef zFormat As String, ByRef timeFormat As String, ByRef valueFormat As String, ByRef probFormat As String, ByRef powerFormat As String, ByRef meanFormat As String, ByRef deltaFormat As String, ByRef boundFormat As String, ByRef testAlpha As Double, ByRef testBeta As Double, ByRef plotTitles() As String, ByRef subjects() As BoundaryCalculator.GSSubjectType, ByRef groupSeq As BoundaryCalculator.GroupSequentialType, ByRef meanDesign As BoundaryCalculator.GSMeanType, ByRef rulers() As PassStructures.RulerType, ByRef panel As PASS_2025.PanelFrm, ByRef header As PassStructures.HeType)
        Dim solvedA As Double, solvedB As Double
        Dim upperTable(,) As Object, lowerTable(,) As Object
        Dim upperExtra1 As Double, upperExtra2 As Double, lowerExtra1 As Double, lowerExtra2 As Double
        Dim design As Integer
        Dim infoOption As Object
        Dim stage As Integer, idx As Integer
        Dim beta As Double
        Dim reportRow As Integer
        Dim parseStatus As Integer
        ' The stage count is read first because every per-stage array below is sized from it. With
        ' K stages those arrays are indexed 0 to K, and index 0 holds the overall value, such as a
        ' total sample size or overall sigma.
        Dim stageCount As Integer = CInt(panelObjects(ConstantTable2.ConstantHashValue(1637)).ValueArray(0))

        ' This gives looks indexes 0 to stageCount + 1. The copy helpers and the clone-back loops
        ' run from 0 to numStages + 1 inclusive, so the extra element must exist. Only looks 0 to
        ' NumStages receive settings through CopyDesignSettings, and only look 0 gets boundaries
        ' written back.
        ReDim looks(stageCount + 1)
        missingValue = ConstantTable2.ConstantKeyValue(20)
        ' The format strings are built from the decimals value passed in by the caller. decimals
        ' is overwritten with ConstantKeyValue(5) further down, so these formats do not use that
        ' later value, and moving that assignment above this block would change what every format
        ' is built from.
        probFormat = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(1711)).ValueArray(0), decimals)
        zFormat = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(1712)).ValueArray(0), decimals)
        deltaFormat = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(1709)).ValueArray(0), decimals)
        meanFormat = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(1264)).ValueArray(0), decimals)
        sampleFormat = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(1713)).ValueArray(0), decimals)
        valueFormat = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(1714)).ValueArray(0), decimals)
        alphaFormat = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(1715)).ValueArray(0), decimals)
        powerFormat = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(1718)).ValueArray(0), decimals)
        timeFormat = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(1716)).ValueArray(0), decimals)
        boundFormat = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(1717)).ValueArray(0), decimals)
        ' meanDesign carries the options for the means calculation and is later handed to hvi and
        ' to both WriteSummaryReport calls. VarEstType is fixed at 1 rather than read from the
        ' panel, and it is also passed to ComputeInformationLevels.
        meanDesign.VarEstType = 1
        meanDesign.CCType = CInt(panelObjects(ConstantTable2.ConstantHashValue(1630)).ValueArray(0))
        meanDesign.ZeroMethod = CInt(panelObjects(ConstantTable2.ConstantHashValue(1986)).ValueArray(0))
        meanDesign.ZeroValue = NumericHelpers.AbsoluteNumber(panelObjects(ConstantTable2.ConstantHashValue(1521)).ValueArray(0))
        ' boundScale is used in two later places. In design 3 it decides whether a bound moved to
        ' the lower side is negated, and in the limit writers it decides whether designs 3, 6 and
        ' 9 get several hvf or hvh sections or just one.
        boundScale = CInt(panelObjects(ConstantTable2.ConstantHashValue(1652)).ValueArray(0))
        ' The panel value is zero-based, hence the +1. The Select below then remaps it: panel 0
        ' gives design 1, panel 1 gives design 4, and panel 2 gives design 7. A larger panel value
        ' such as 4 is kept as value + 1, here 5, because no Case matches it.
        looks(0).GSDesign = CInt(panelObjects(ConstantTable2.ConstantHashValue(1645)).ValueArray(0) + 1)
        design = looks(0).GSDesign
        Select Case design
            Case 1
                looks(0).GSDesign = 1
            Case 2
                looks(0).GSDesign = 4
            Case 3
                looks(0).GSDesign = 7
        End Select

        ' Iteration counts below 2, including zero or negative entries, are replaced by
        ' ConstantHashValue(541). The value that results is passed to hvi and also printed in each
        ' summary report heading.
        maxIterations = CInt(panelObjects(ConstantTable2.ConstantHashValue(1695)).ValueArray(0))
        If maxIterations < 2 Then
            maxIterations = ConstantTable2.ConstantHashValue(541)
        End If
        ' solveFor picks which of the two values returned by hvi becomes chosenResult and
        ' chosenLowResult, where 0 picks the first. It also chooses the footer in
        ' WriteSummaryReport. The five show flags read next gate the optional report sections near
        ' the end, and each nonzero value turns its section on.
        solveFor = CInt(panelObjects(ConstantTable2.ConstantHashValue(1699)).ValueArray(0))
        showBounds = CInt(panelObjects(ConstantTable2.ConstantHashValue(1703)).ValueArray(0))
        showProbabilities = CInt(panelObjects(ConstantTable2.ConstantHashValue(1704)).ValueArray(0))
        showDetails = CInt(panelObjects(ConstantTable2.ConstantHashValue(1705)).ValueArray(0))
        showLimitPlots = CInt(panelObjects(ConstantTable2.ConstantHashValue(1706)).ValueArray(0))
        showLimitTables = CInt(panelObjects(ConstantTable2.ConstantHashValue(1707)).ValueArray(0))
        ' The designs fall into three groups by position. Designs 1, 4 and 7 take a hypothesis
        ' from panel entry 670 plus one, with sidesCode 1. Designs 2, 5 and 8 use AlternativeHypo
        ' 0 with sidesCode 2. Designs 3, 6 and 9 take the hypothesis from panel entry 1649 plus
        ' one, with sidesCode 2. AltHypoBasic copies the hypothesis only in the first group and is
        ' 0 in the others. A design outside 1 to 9 leaves all three fields unset.
        Select Case looks(0).GSDesign
            Case 1
                looks(0).AlternativeHypo = CInt(panelObjects(ConstantTable2.ConstantHashValue(670)).ValueArray(0) + 1)
                sidesCode = 1
                meanDesign.AltHypoBasic = looks(0).AlternativeHypo
            Case 2
                looks(0).AlternativeHypo = 0
                sidesCode = 2
                meanDesign.AltHypoBasic = 0
            Case 3
                looks(0).AlternativeHypo = CInt(panelObjects(ConstantTable2.ConstantHashValue(1649)).ValueArray(0) + 1)
                sidesCode = 2
                meanDesign.AltHypoBasic = 0
            Case 4
                looks(0).AlternativeHypo = CInt(panelObjects(ConstantTable2.ConstantHashValue(670)).ValueArray(0) + 1)
                sidesCode = 1
                meanDesign.AltHypoBasic = looks(0).AlternativeHypo
            Case 5
                looks(0).AlternativeHypo = 0
                sidesCode = 2
                meanDesign.AltHypoBasic = 0
            Case 6
                looks(0).AlternativeHypo = CInt(panelObjects(ConstantTable2.ConstantHashValue(1649)).ValueArray(0) + 1)
                sidesCode = 2
                meanDesign.AltHypoBasic = 0
            Case 7
                looks(0).AlternativeHypo = CInt(panelObjects(ConstantTable2.ConstantHashValue(670)).ValueArray(0) + 1)
                sidesCode = 1
                meanDesign.AltHypoBasic = looks(0).AlternativeHypo
            Case 8
                looks(0).AlternativeHypo = 0
                sidesCode = 2
                meanDesign.AltHypoBasic = 0
            Case 9
                looks(0).AlternativeHypo = CInt(panelObjects(ConstantTable2.ConstantHashValue(1649)).ValueArray(0) + 1)
                sidesCode = 2
                meanDesign.AltHypoBasic = 0
        End Select
        ' AlternativeHypoHold keeps this value because the CopyLooksFor* helpers set
        ' AlternativeHypo to 2 on the copies handed to BoundaryCalculator. After the boundary
        ' step, each look is rebuilt from such a copy and its AlternativeHypo is restored from
        ' this field.
        looks(0).AlternativeHypoHold = looks(0).AlternativeHypo
        ' Sides and the hypothesis text follow AlternativeHypo. A value of 0 gets
        ' ConstantKeyValue(8) sides, and 1 or 2 get ConstantKeyValue(0). A value outside 0 to 2
        ' leaves both Sides and AltHypoStr unset at this point.
        Select Case looks(0).AlternativeHypo
            Case 0
                looks(0).Sides = ConstantTable2.ConstantKeyValue(8)
                looks(0).AltHypoStr = StringTable.GetString(870923)
            Case 1
                looks(0).Sides = ConstantTable2.ConstantKeyValue(0)
                looks(0).AltHypoStr = StringTable.GetString(870998)
            Case 2
                looks(0).Sides = ConstantTable2.ConstantKeyValue(0)
                looks(0).AltHypoStr = StringTable.GetString(871085)
        End Select
        ' Designs 3, 6 and 9 replace the text chosen above with one shared string, whatever
        ' AlternativeHypo they carry.
        Select Case looks(0).GSDesign
            Case 3
                looks(0).AltHypoStr = StringTable.GetString(871042)
            Case 6
                looks(0).AltHypoStr = StringTable.GetString(871042)
            Case 9
                looks(0).AltHypoStr = StringTable.GetString(871042)
        End Select

        Dim count1 As Integer, count2 As Integer
        Dim values1(1) As Double, values2(1) As Double
        Dim text1 As String, text2 As String
        Dim list1 As String, list2 As String
        With looks(0)
            .Mean1Design = mean1
            .Mean2Design = mean2
            .NoninferiorityMargin = margin
            ' The design difference is the first mean minus the second. For means 10 and 8,
            ' DeltaDesign, DeltaData and Del(1).Delta all become 2, with FirstMoment 10 and
            ' SecondMoment 8 stored beside it.
            .DeltaDesign = .Mean1Design - .Mean2Design
            .DeltaData = .DeltaDesign
            count1 = 0
            count2 = 0
            text1 = ""
            text2 = ""
            ' Both list entries are parsed with the same separator string and the bounds
            ' ConstantKeyValue(140) and ConstantKeyValue(141). The counts, values and leftover
            ' text go into this method's local variables.
            list1 = CStr(panelObjects(ConstantTable2.ConstantHashValue(1987)).ValueArray(0))
            list2 = CStr(panelObjects(ConstantTable2.ConstantHashValue(1988)).ValueArray(0))
            DelimitedTextParser.ParseNumbersInRange(list1, StringTable.GetString(871220), ConstantTable2.ConstantKeyValue(140), ConstantTable2.ConstantKeyValue(141), count1, values1, text1)
            DelimitedTextParser.ParseNumbersInRange(list2, StringTable.GetString(871220), ConstantTable2.ConstantKeyValue(140), ConstantTable2.ConstantKeyValue(141), count2, values2, text2)
            .iDelRptId = 1
            .NumDels = 1
            ' With NumDels set to 1, the Del array gets indexes 0 and 1, and only index 1 is
            ' filled. Every later read of bounds, nominal levels and moments goes through Del(1).
            .Del = New BoundaryCalculator.PowerSpendType(.NumDels) {}
            .Del(1).Delta = .DeltaDesign
            .Del(1).FirstMoment = .Mean1Design
            .Del(1).SecondMoment = .Mean2Design
            .DelDesignFlag = 1
        End With
        looks(0).Delta = looks(0).DeltaDesign
        ' mean1Copy hands the first mean back to the caller. decimals is set here, after the
        ' format strings were already built from the incoming value.
        mean1Copy = mean1
        decimals = ConstantTable2.ConstantKeyValue(5)
        looks(0).NumStages = stageCount

        ' Each qnz call loads one spending function of look 0 from a block of panel entries.
        ' Efficacy and harm use alpha; the futility functions use beta. The two small integers
        ' travel with the spending field passed last: (1,0) with the efficacy function, (1,1) with
        ' harm, (2,2) with futility for efficacy, (2,3) with futility for harm. Designs 3, 6 and 9
        ' add harm, designs 4 to 9 add futility for efficacy, and designs 6 and 9 add futility for
        ' harm. Designs 7 to 9 pass panel entry 1681 where designs 1 to 6 pass 1664.
        Select Case looks(0).GSDesign
            Case 1
                BoundaryCalculator.qnz(boundScale, 1, 0, panelObjects(ConstantTable2.ConstantHashValue(1656)), panelObjects(ConstantTable2.ConstantHashValue(1658)), panelObjects(ConstantTable2.ConstantHashValue(1660)), panelObjects(ConstantTable2.ConstantHashValue(1662)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1666)), panelObjects(0), panelObjects(0), panelObjects(ConstantTable2.ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, sidesCode, errorMessage)
            Case 2
                BoundaryCalculator.qnz(boundScale, 1, 0, panelObjects(ConstantTable2.ConstantHashValue(1656)), panelObjects(ConstantTable2.ConstantHashValue(1658)), panelObjects(ConstantTable2.ConstantHashValue(1660)), panelObjects(ConstantTable2.ConstantHashValue(1662)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1666)), panelObjects(0), panelObjects(0), panelObjects(ConstantTable2.ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, sidesCode, errorMessage)
            Case 3
                BoundaryCalculator.qnz(boundScale, 1, 0, panelObjects(ConstantTable2.ConstantHashValue(1656)), panelObjects(ConstantTable2.ConstantHashValue(1658)), panelObjects(ConstantTable2.ConstantHashValue(1660)), panelObjects(ConstantTable2.ConstantHashValue(1662)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1666)), panelObjects(0), panelObjects(0), panelObjects(ConstantTable2.ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, sidesCode, errorMessage)
                BoundaryCalculator.qnz(boundScale, 1, 1, panelObjects(ConstantTable2.ConstantHashValue(1668)), panelObjects(ConstantTable2.ConstantHashValue(1669)), panelObjects(ConstantTable2.ConstantHashValue(1670)), panelObjects(ConstantTable2.ConstantHashValue(1671)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1673)), panelObjects(0), panelObjects(0), panelObjects(ConstantTable2.ConstantHashValue(1672)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryHarmSpending, sidesCode, errorMessage)
            Case 4
                ' beta is read only for designs 4 to 9, which have futility functions, so designs
                ' 1 to 3 leave this local at zero. testBeta further down reads the same panel
                ' entry for every design.
                beta = NumericHelpers.GetNumberNormalized(panelObjects(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.qnz(boundScale, 1, 0, panelObjects(ConstantTable2.ConstantHashValue(1656)), panelObjects(ConstantTable2.ConstantHashValue(1658)), panelObjects(ConstantTable2.ConstantHashValue(1660)), panelObjects(ConstantTable2.ConstantHashValue(1662)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1666)), panelObjects(0), panelObjects(0), panelObjects(ConstantTable2.ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, sidesCode, errorMessage)
                BoundaryCalculator.qnz(boundScale, 2, 2, panelObjects(ConstantTable2.ConstantHashValue(1676)), panelObjects(ConstantTable2.ConstantHashValue(1678)), panelObjects(ConstantTable2.ConstantHashValue(1679)), panelObjects(ConstantTable2.ConstantHashValue(1680)), beta, panelObjects(ConstantTable2.ConstantHashValue(1682)), panelObjects(ConstantTable2.ConstantHashValue(1683)), panelObjects(ConstantTable2.ConstantHashValue(1692)), panelObjects(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, sidesCode, errorMessage)
            Case 5
                beta = NumericHelpers.GetNumberNormalized(panelObjects(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.qnz(boundScale, 1, 0, panelObjects(ConstantTable2.ConstantHashValue(1656)), panelObjects(ConstantTable2.ConstantHashValue(1658)), panelObjects(ConstantTable2.ConstantHashValue(1660)), panelObjects(ConstantTable2.ConstantHashValue(1662)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1666)), panelObjects(0), panelObjects(0), panelObjects(ConstantTable2.ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, sidesCode, errorMessage)
                BoundaryCalculator.qnz(boundScale, 2, 2, panelObjects(ConstantTable2.ConstantHashValue(1676)), panelObjects(ConstantTable2.ConstantHashValue(1678)), panelObjects(ConstantTable2.ConstantHashValue(1679)), panelObjects(ConstantTable2.ConstantHashValue(1680)), beta, panelObjects(ConstantTable2.ConstantHashValue(1682)), panelObjects(ConstantTable2.ConstantHashValue(1683)), panelObjects(ConstantTable2.ConstantHashValue(1692)), panelObjects(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, sidesCode, errorMessage)
            Case 6
                beta = NumericHelpers.GetNumberNormalized(panelObjects(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.qnz(boundScale, 1, 0, panelObjects(ConstantTable2.ConstantHashValue(1656)), panelObjects(ConstantTable2.ConstantHashValue(1658)), panelObjects(ConstantTable2.ConstantHashValue(1660)), panelObjects(ConstantTable2.ConstantHashValue(1662)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1666)), panelObjects(0), panelObjects(0), panelObjects(ConstantTable2.ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, sidesCode, errorMessage)
                BoundaryCalculator.qnz(boundScale, 1, 1, panelObjects(ConstantTable2.ConstantHashValue(1668)), panelObjects(ConstantTable2.ConstantHashValue(1669)), panelObjects(ConstantTable2.ConstantHashValue(1670)), panelObjects(ConstantTable2.ConstantHashValue(1671)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1673)), panelObjects(0), panelObjects(0), panelObjects(ConstantTable2.ConstantHashValue(1672)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryHarmSpending, sidesCode, errorMessage)
                BoundaryCalculator.qnz(boundScale, 2, 2, panelObjects(ConstantTable2.ConstantHashValue(1676)), panelObjects(ConstantTable2.ConstantHashValue(1678)), panelObjects(ConstantTable2.ConstantHashValue(1679)), panelObjects(ConstantTable2.ConstantHashValue(1680)), beta, panelObjects(ConstantTable2.ConstantHashValue(1682)), panelObjects(ConstantTable2.ConstantHashValue(1683)), panelObjects(ConstantTable2.ConstantHashValue(1692)), panelObjects(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, sidesCode, errorMessage)
                BoundaryCalculator.qnz(boundScale, 2, 3, panelObjects(ConstantTable2.ConstantHashValue(1685)), panelObjects(ConstantTable2.ConstantHashValue(1686)), panelObjects(ConstantTable2.ConstantHashValue(1687)), panelObjects(ConstantTable2.ConstantHashValue(1688)), beta, panelObjects(ConstantTable2.ConstantHashValue(1690)), panelObjects(ConstantTable2.ConstantHashValue(1691)), panelObjects(ConstantTable2.ConstantHashValue(1692)), panelObjects(ConstantTable2.ConstantHashValue(1689)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityHarmSpending, sidesCode, errorMessage)
            Case 7
                beta = NumericHelpers.GetNumberNormalized(panelObjects(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.qnz(boundScale, 1, 0, panelObjects(ConstantTable2.ConstantHashValue(1656)), panelObjects(ConstantTable2.ConstantHashValue(1658)), panelObjects(ConstantTable2.ConstantHashValue(1660)), panelObjects(ConstantTable2.ConstantHashValue(1662)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1666)), panelObjects(0), panelObjects(0), panelObjects(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, sidesCode, errorMessage)
                BoundaryCalculator.qnz(boundScale, 2, 2, panelObjects(ConstantTable2.ConstantHashValue(1676)), panelObjects(ConstantTable2.ConstantHashValue(1678)), panelObjects(ConstantTable2.ConstantHashValue(1679)), panelObjects(ConstantTable2.ConstantHashValue(1680)), beta, panelObjects(ConstantTable2.ConstantHashValue(1682)), panelObjects(ConstantTable2.ConstantHashValue(1683)), panelObjects(ConstantTable2.ConstantHashValue(1692)), panelObjects(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, sidesCode, errorMessage)
            Case 8
                beta = NumericHelpers.GetNumberNormalized(panelObjects(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.qnz(boundScale, 1, 0, panelObjects(ConstantTable2.ConstantHashValue(1656)), panelObjects(ConstantTable2.ConstantHashValue(1658)), panelObjects(ConstantTable2.ConstantHashValue(1660)), panelObjects(ConstantTable2.ConstantHashValue(1662)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1666)), panelObjects(0), panelObjects(0), panelObjects(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, sidesCode, errorMessage)
                BoundaryCalculator.qnz(boundScale, 2, 2, panelObjects(ConstantTable2.ConstantHashValue(1676)), panelObjects(ConstantTable2.ConstantHashValue(1678)), panelObjects(ConstantTable2.ConstantHashValue(1679)), panelObjects(ConstantTable2.ConstantHashValue(1680)), beta, panelObjects(ConstantTable2.ConstantHashValue(1682)), panelObjects(ConstantTable2.ConstantHashValue(1683)), panelObjects(ConstantTable2.ConstantHashValue(1692)), panelObjects(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, sidesCode, errorMessage)
            Case 9
                beta = NumericHelpers.GetNumberNormalized(panelObjects(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.qnz(boundScale, 1, 0, panelObjects(ConstantTable2.ConstantHashValue(1656)), panelObjects(ConstantTable2.ConstantHashValue(1658)), panelObjects(ConstantTable2.ConstantHashValue(1660)), panelObjects(ConstantTable2.ConstantHashValue(1662)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1666)), panelObjects(0), panelObjects(0), panelObjects(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, sidesCode, errorMessage)
                BoundaryCalculator.qnz(boundScale, 1, 1, panelObjects(ConstantTable2.ConstantHashValue(1668)), panelObjects(ConstantTable2.ConstantHashValue(1669)), panelObjects(ConstantTable2.ConstantHashValue(1670)), panelObjects(ConstantTable2.ConstantHashValue(1671)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1673)), panelObjects(0), panelObjects(0), panelObjects(ConstantTable2.ConstantHashValue(1689)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryHarmSpending, sidesCode, errorMessage)
                BoundaryCalculator.qnz(boundScale, 2, 2, panelObjects(ConstantTable2.ConstantHashValue(1676)), panelObjects(ConstantTable2.ConstantHashValue(1678)), panelObjects(ConstantTable2.ConstantHashValue(1679)), panelObjects(ConstantTable2.ConstantHashValue(1680)), beta, panelObjects(ConstantTable2.ConstantHashValue(1682)), panelObjects(ConstantTable2.ConstantHashValue(1683)), panelObjects(ConstantTable2.ConstantHashValue(1692)), panelObjects(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, sidesCode, errorMessage)
                BoundaryCalculator.qnz(boundScale, 2, 3, panelObjects(ConstantTable2.ConstantHashValue(1685)), panelObjects(ConstantTable2.ConstantHashValue(1686)), panelObjects(ConstantTable2.ConstantHashValue(1687)), panelObjects(ConstantTable2.ConstantHashValue(1688)), beta, panelObjects(ConstantTable2.ConstantHashValue(1690)), panelObjects(ConstantTable2.ConstantHashValue(1691)), panelObjects(ConstantTable2.ConstantHashValue(1692)), panelObjects(ConstantTable2.ConstantHashValue(1689)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityHarmSpending, sidesCode, errorMessage)
        End Select
        ' Any message written by a qnz call ends the run here, before the arrays are sized or any
        ' bound is computed. A message already in errorMessage on entry has the same effect, since
        ' it is not cleared above.
        If errorMessage > "" Then
            Return
        End If

        ' The efficacy spending identifier is read again after qnz. FuncParm starts at
        ' ConstantKeyValue(5), and only identifiers 0 and 6 replace it, from panel entries 1658
        ' and 1660. For those two identifiers, the parameter's ToString text is placed inside the
        ' display name. Identifier 7, and any identifier outside 0 to 7, leaves Name unchanged
        ' here.
        looks(0).BoundaryEfficacySpending.FuncID = CInt(panelObjects(ConstantTable2.ConstantHashValue(1656)).ValueArray(0))
        looks(0).BoundaryEfficacySpending.FuncParm = ConstantTable2.ConstantKeyValue(5)
        Select Case looks(0).BoundaryEfficacySpending.FuncID
            Case 0
                looks(0).BoundaryEfficacySpending.FuncParm = NumericHelpers.GetNumberNormalized(panelObjects(ConstantTable2.ConstantHashValue(1658)).ValueArray(0))
            Case 6
                looks(0).BoundaryEfficacySpending.FuncParm = NumericHelpers.GetNumberNormalized(panelObjects(ConstantTable2.ConstantHashValue(1660)).ValueArray(0))
        End Select
        Select Case looks(0).BoundaryEfficacySpending.FuncID
            Case 3
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetString(871249)
            Case 4
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetString(871355)
            Case 5
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetString(871403)
            Case 6
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetString(869436) & looks(0).BoundaryEfficacySpending.FuncParm.ToString() & StringTable.GetString(876536)
            Case 0
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetString(876532) & looks(0).BoundaryEfficacySpending.FuncParm.ToString() & StringTable.GetString(876536)
            Case 1
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetString(876483)
            Case 2
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetString(874618)
            Case 7
        End Select
        ' GetNumberNormalized runs before CInt, and CInt rounds to the nearest integer with halves
        ' going to the even value. A result of 2.5 is therefore stored as 2, and 3.5 as 4.
        looks(0).InitialK = CInt(NumericHelpers.GetNumberNormalized(panelObjects(ConstantTable2.ConstantHashValue(1989)).ValueArray(0)))

        ' The Hold copies preserve the original test levels because CopyLooksForEfficacy and
        ' CopyLooksForHarm divide TestAlpha by a divisor. The futility helpers replace TestAlpha
        ' with TestBeta divided by that divisor. The clone-back loops after the boundary step
        ' restore AlternativeHypo, TestAlpha and TestBeta from these Hold fields.
        testAlpha = alpha
        testBeta = NumericHelpers.GetNumberNormalized(panelObjects(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
        looks(0).TestAlpha = testAlpha
        looks(0).TestAlphaHold = testAlpha
        looks(0).TestBeta = testBeta
        looks(0).TestBetaHold = testBeta
        ' Each per-stage array runs from 0 to stageCount. Index 0 holds the overall value, such as
        ' the entered sigma or total sample size, and indexes 1 to stageCount hold per-stage
        ' values filled later.
        looks(0).Sig1K = New Double(stageCount) {}
        looks(0).Sig2K = New Double(stageCount) {}
        looks(0).Sig1Stg = New Double(stageCount) {}
        looks(0).Sig2Stg = New Double(stageCount) {}
        looks(0).Sig1KIn = New String(stageCount) {}
        looks(0).Sig2KIn = New String(stageCount) {}
        looks(0).Sig1StgIn = New String(stageCount) {}
        looks(0).Sig2StgIn = New String(stageCount) {}
        looks(0).Sample1Size = New Double(stageCount) {}
        looks(0).Sample2Size = New Double(stageCount) {}
        looks(0).N1In = New Double(stageCount) {}
        looks(0).N2In = New Double(stageCount) {}
        ' The totals go to index 0 and, for now, to the final stage as well.
        ' ComputeInformationLevels later overwrites every stage from 1 on, including the final
        ' one, with the total times that stage's information proportion.
        looks(0).Sample1Size(0) = n1
        looks(0).Sample2Size(0) = n2
        looks(0).Sample1Size(stageCount) = looks(0).Sample1Size(0)
        looks(0).Sample2Size(stageCount) = looks(0).Sample2Size(0)
        ' AllocateArrays has to run before the two sigma assignments below, because those
        ' assignments write into meanDesign.Sigma1 and Sigma2.
        meanDesign.AllocateArrays()
        looks(0).Sig1K(0) = sigma1
        looks(0).Sig2K(0) = sigma2
        meanDesign.Sigma1(0) = sigma1
        meanDesign.Sigma2(0) = sigma2
        ' ComputeInformationLevels allocates a fresh InfoVal and InfoMaxVal for look 0. Anything
        ' written into this InfoVal array before that call is therefore not kept.
        looks(0).InfoVal = New Double(stageCount) {}
        looks(0).InfoPropsAct = New Double(stageCount) {}
        ' infoOption is an Object, so the comparisons below are late-bound. Option 0 spaces the
        ' proportions evenly: for 4 stages, stages 1 to 3 get 0.25, 0.5 and 0.75, since / is
        ' floating-point division, and stage 4 gets ConstantKeyValue(0). Option 1 parses the text
        ' in panel entry 1641 with NormalizeValues, and statuses 1, 2 and 3 each return with their
        ' own message. Any other option leaves every proportion at the zero from the allocation
        ' above.
        infoOption = panelObjects(ConstantTable2.ConstantHashValue(1639)).ValueArray(0)

        If infoOption = 0 Then
            For stage = 1 To stageCount - 1
                looks(0).InfoPropsAct(stage) = stage / stageCount
            Next
            looks(0).InfoPropsAct(stageCount) = ConstantTable2.ConstantKeyValue(0)
        ElseIf infoOption = 1 Then
            parseStatus = 0
            BoundaryCalculator.NormalizeValues(stageCount, Trim(CStr(panelObjects(ConstantTable2.ConstantHashValue(1641)).ValueArray(0))), looks(0).InfoPropsAct, parseStatus)
            If parseStatus = 1 Then
                errorMessage = StringTable.GetString(874584)
                Return
            End If
            If parseStatus = 2 Then
                errorMessage = StringTable.GetString(874700)
                Return
            End If
            If parseStatus = 3 Then
                errorMessage = StringTable.GetString(874834)
                Return
            End If
        End If
        ' firstLook and lastLook are both 0, so every later loop of the form "For lookIndex = 0 To
        ' lastLook" runs once, for look 0 only.
        numStages = looks(0).NumStages
        firstLook = 0
        lastLook = firstLook
        ' Information levels are computed for look 0 only. CopyDesignSettings then copies design
        ' fields and spending functions into looks 1 to NumStages, but not sample sizes,
        ' information arrays or Del, so those looks carry the design settings alone.
        ComputeInformationLevels(looks(0), meanDesign.VarEstType)
        For stage = 1 To looks(0).NumStages
            CopyDesignSettings(looks(0), looks(stage))
        Next
        ' For look 0, each of the four spending functions gets NominalLevel and LowBoundZ arrays
        ' indexed 0 to NumStages. The design branches below write into these arrays stage by
        ' stage.
        For lookIndex = 0 To lastLook
            With looks(lookIndex)
                .BoundaryEfficacySpending.NominalLevel = New Double(.NumStages) {}
                .BoundaryEfficacySpending.LowBoundZ = New Double(.NumStages) {}
                .BoundaryHarmSpending.NominalLevel = New Double(.NumStages) {}
                .BoundaryHarmSpending.LowBoundZ = New Double(.NumStages) {}
                .BoundaryFutilityEfficacySpending.NominalLevel = New Double(.NumStages) {}
                .BoundaryFutilityEfficacySpending.LowBoundZ = New Double(.NumStages) {}
                .BoundaryFutilityHarmSpending.NominalLevel = New Double(.NumStages) {}
                .BoundaryFutilityHarmSpending.LowBoundZ = New Double(.NumStages) {}
            End With
        Next

        ' Each design branch first works on copies of looks and lets BoundaryCalculator compute
        ' bounds on those copies. It then writes bounds, cumulative spending and nominal levels
        ' into the four spending functions of look 0, which the report writers read.
        Select Case looks(0).GSDesign
            Case 1
                ' Design 1 uses plain copies. BuildStageBoundaries fills each copy's Del(1)
                ' arrays, and the copies then replace looks wholesale. The stage loop moves
                ' Del(1)'s effective lower and upper bounds and its nominal alpha into the
                ' efficacy spending function.
                Dim boundLooks(numStages + 1) As BoundaryCalculator.LookType
                CopyLooks(numStages + 1, ConstantTable2.ConstantKeyValue(0), looks, boundLooks)
                BoundaryCalculator.BuildStageBoundaries(boundLooks, panel)
                CopyLooks(numStages + 1, ConstantTable2.ConstantKeyValue(0), boundLooks, looks)
                For lookIndex = 0 To lastLook
                    With looks(lookIndex)
                        For stage = 1 To .NumStages
                            .BoundaryEfficacySpending.LowBoundZ(stage) = .Del(1).EffectiveBoundLow(stage)
                            .BoundaryEfficacySpending.HighBoundZ(stage) = .Del(1).EffectiveBoundUp(stage)
                            .BoundaryEfficacySpending.NominalLevel(stage) = .Del(1).AlphaNom(stage)
                        Next
                    End With
                Next
            Case 2
                ' Design 2 moves the same Del(1) values, but its loop starts at stage 0 rather
                ' than 1. It puts the lower bound into both the efficacy and the harm functions,
                ' and divides the nominal alpha by ConstantKeyValue(8) before storing it.
                ' ComputeTotalSpentCumulativeAt then updates the efficacy function, using that
                ' same function as both source and target.
                Dim boundLooks(numStages + 1) As BoundaryCalculator.LookType
                CopyLooks(numStages + 1, ConstantTable2.ConstantKeyValue(0), looks, boundLooks)
                BoundaryCalculator.BuildStageBoundaries(boundLooks, panel)
                CopyLooks(numStages + 1, ConstantTable2.ConstantKeyValue(0), boundLooks, looks)
                For lookIndex = 0 To lastLook
                    With looks(lookIndex)
                        For stage = 0 To .NumStages
                            .BoundaryEfficacySpending.LowBoundZ(stage) = .Del(1).EffectiveBoundLow(stage)
                            .BoundaryHarmSpending.LowBoundZ(stage) = .Del(1).EffectiveBoundLow(stage)
                            .BoundaryEfficacySpending.HighBoundZ(stage) = .Del(1).EffectiveBoundUp(stage)
                            .BoundaryEfficacySpending.NominalLevel(stage) = .Del(1).AlphaNom(stage) / ConstantTable2.ConstantKeyValue(8)
                            BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, .BoundaryEfficacySpending, .BoundaryEfficacySpending)
                        Next
                    End With
                Next
            Case 3
                ' Design 3 computes efficacy and harm as two separate runs, each on copies whose
                ' TestAlpha is divided by ConstantKeyValue(8). CopyLooksForHarm places the harm
                ' settings in each copy's efficacy slot, which is why the harm spending totals
                ' below are read from harmLooks(...).BoundaryEfficacySpending.
                Dim efficacyLooks(numStages + 1) As BoundaryCalculator.LookType
                Dim harmLooks(numStages + 1) As BoundaryCalculator.LookType
                CopyLooksForEfficacy(numStages + 1, ConstantTable2.ConstantKeyValue(8), looks, efficacyLooks)
                CopyLooksForHarm(numStages + 1, ConstantTable2.ConstantKeyValue(8), looks, harmLooks)
                BoundaryCalculator.BuildStageBoundaries(efficacyLooks, panel)
                BoundaryCalculator.BuildStageBoundaries(harmLooks, panel)
                ' looks is rebuilt from the efficacy copies, so whatever BuildStageBoundaries
                ' stored on them comes back into looks. AlternativeHypo, TestAlpha and TestBeta
                ' are then restored from the Hold fields, and Sides is set again, undoing what the
                ' copy helper changed.
                For copyIndex As Integer = 0 To numStages + 1
                    looks(copyIndex) = CType(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    looks(copyIndex).Sides = ConstantTable2.ConstantKeyValue(0)
                Next
                For lookIndex = 0 To lastLook
                    With looks(lookIndex)
                        For stage = 1 To .NumStages
                            ' TestDirection 0 places efficacy on the lower side. The efficacy
                            ' run's upper bound is negated when boundScale is 0 and kept as it is
                            ' otherwise, while the harm bound stays on the upper side.
                            ' TestDirection 1 is the mirror case. In both, each run's cumulative
                            ' spending is copied and SumSpending combines the two into the
                            ' efficacy function. Any other TestDirection stores no bounds or
                            ' spending but still stores nominal levels.
                            Select Case .BoundaryEfficacySpending.TestDirection
                                Case 0
                                    If boundScale = 0 Then
                                        .BoundaryEfficacySpending.LowBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                    Else
                                        .BoundaryEfficacySpending.LowBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                    End If
                                    .BoundaryHarmSpending.HighBoundZ(stage) = harmLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, harmLooks(lookIndex).BoundaryEfficacySpending, .BoundaryHarmSpending)
                                    BoundaryCalculator.SumSpending(stage, .BoundaryHarmSpending, .BoundaryEfficacySpending, .BoundaryEfficacySpending)
                                Case 1
                                    .BoundaryEfficacySpending.HighBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                    If boundScale = 0 Then
                                        .BoundaryHarmSpending.LowBoundZ(stage) = -harmLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                    Else
                                        .BoundaryHarmSpending.LowBoundZ(stage) = harmLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                    End If
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, harmLooks(lookIndex).BoundaryEfficacySpending, .BoundaryHarmSpending)
                                    BoundaryCalculator.SumSpending(stage, .BoundaryEfficacySpending, .BoundaryHarmSpending, .BoundaryEfficacySpending)
                            End Select
                            ' In design 3 the nominal levels come straight from each run's
                            ' AlphaNom, rather than from StandardNormalCdf of the stored bound as
                            ' in designs 4 and 6.
                            .BoundaryEfficacySpending.NominalLevel(stage) = efficacyLooks(lookIndex).Del(1).AlphaNom(stage)
                            .BoundaryHarmSpending.NominalLevel(stage) = harmLooks(lookIndex).Del(1).AlphaNom(stage)
                        Next
                    End With
                Next
            Case 4
                ' Design 4 pairs efficacy with futility and passes ConstantKeyValue(0) as the
                ' divisor, whereas the two-sided designs 3, 5, 6, 8 and 9 pass
                ' ConstantKeyValue(8). extraLooks is resized to 0..NumStages and zeroed before
                ' ComputeSpendingTables receives it.
                Dim efficacyLooks(numStages + 1) As BoundaryCalculator.LookType
                Dim futilityLooks(numStages + 1) As BoundaryCalculator.LookType
                CopyLooksForEfficacy(numStages + 1, ConstantTable2.ConstantKeyValue(0), looks, efficacyLooks)
                CopyLooksForFutilityEfficacy(numStages + 1, ConstantTable2.ConstantKeyValue(0), looks, futilityLooks)
                ReDim extraLooks(looks(0).NumStages)
                For idx = 0 To looks(0).NumStages
                    extraLooks(idx) = 0
                Next
                BoundaryCalculator.ComputeSpendingTables(1, efficacyLooks, futilityLooks, extraLooks, panel)
                ' As in design 3, looks is rebuilt from efficacyLooks. futilityLooks is read below
                ' only for its cumulative spending.
                For copyIndex As Integer = 0 To numStages + 1
                    looks(copyIndex) = CType(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    looks(copyIndex).Sides = ConstantTable2.ConstantKeyValue(0)
                Next
                For lookIndex = 0 To lastLook
                    With looks(lookIndex)
                        For stage = 1 To .NumStages
                            ' Both bounds come from the efficacy run's Del(1): its upper bound
                            ' becomes the efficacy bound and its lower bound the futility bound.
                            ' For TestDirection 0 both are negated, whatever boundScale is, unlike
                            ' design 3.
                            Select Case .BoundaryEfficacySpending.TestDirection
                                Case 0
                                    .BoundaryEfficacySpending.LowBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                    .BoundaryFutilityEfficacySpending.HighBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, .BoundaryFutilityEfficacySpending)
                                    ' The nominal level is derived from the stored, already
                                    ' mirrored bound. Lower bounds take StandardNormalCdf as it is;
                                    ' upper bounds take ConstantKeyValue(0) minus it.
                                    .BoundaryEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(.BoundaryEfficacySpending.LowBoundZ(stage))
                                    .BoundaryFutilityEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(.BoundaryFutilityEfficacySpending.HighBoundZ(stage))
                                Case 1
                                    .BoundaryEfficacySpending.HighBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                    .BoundaryFutilityEfficacySpending.LowBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, .BoundaryFutilityEfficacySpending)
                                    .BoundaryEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(.BoundaryEfficacySpending.HighBoundZ(stage))
                                    .BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(.BoundaryFutilityEfficacySpending.LowBoundZ(stage))
                            End Select
                        Next
                    End With
                Next
            Case 5
                ' Design 5 is two-sided with futility. Its efficacy copies get alpha divided by
                ' ConstantKeyValue(8), and its futility copies get beta divided by the same
                ' constant.
                Dim efficacyLooks(numStages + 1) As BoundaryCalculator.LookType
                Dim futilityLooks(numStages + 1) As BoundaryCalculator.LookType
                CopyLooksForEfficacy(numStages + 1, ConstantTable2.ConstantKeyValue(8), looks, efficacyLooks)
                CopyLooksForFutilityEfficacy(numStages + 1, ConstantTable2.ConstantKeyValue(8), looks, futilityLooks)
                ReDim extraLooks(looks(0).NumStages)
                For idx = 0 To looks(0).NumStages
                    extraLooks(idx) = 0
                Next
                ' When KeepOverlapped is 0, the tables are recomputed while early stages show an
                ' efficacy lower bound below ConstantKeyValue(5). For each interim stage in order,
                ' such a bound adds one to extraLooks(lookIndex) and triggers a recompute, and the
                ' next check reads that newer result. The first stage whose bound is not below the
                ' threshold ends the scan. With 4 stages and bounds below only at stages 1 and 2,
                ' extraLooks(0) ends at 2 after three calls. Otherwise a single call is made.
                If futilityLooks(0).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    BoundaryCalculator.ComputeSpendingTables(1, efficacyLooks, futilityLooks, extraLooks, panel)
                    For lookIndex = 0 To lastLook
                        For idx = 1 To looks(0).NumStages - 1
                            If Not (efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(idx) < ConstantTable2.ConstantKeyValue(5)) Then
                                Exit For
                            End If
                            extraLooks(lookIndex) += 1
                            BoundaryCalculator.ComputeSpendingTables(1, efficacyLooks, futilityLooks, extraLooks, panel)
                        Next
                    Next
                Else
                    BoundaryCalculator.ComputeSpendingTables(1, efficacyLooks, futilityLooks, extraLooks, panel)
                End If
                ' Unlike designs 4, 6, 7 and 9, the rebuilt looks here get Sides
                ' ConstantKeyValue(8).
                For copyIndex As Integer = 0 To numStages + 1
                    looks(copyIndex) = CType(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    looks(copyIndex).Sides = ConstantTable2.ConstantKeyValue(8)
                Next
                For lookIndex = 0 To lastLook
                    With looks(lookIndex)
                        For stage = 1 To .NumStages
                            ' The harm and futility-for-harm bounds are the negated efficacy and
                            ' futility bounds of the same run, so the two sides are mirror images.
                            ' An upper bound of 2.2 and a lower bound of 0.4 give harm -2.2 and
                            ' futility for harm -0.4.
                            .BoundaryEfficacySpending.HighBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                            .BoundaryFutilityEfficacySpending.LowBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                            .BoundaryHarmSpending.LowBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                            .BoundaryFutilityHarmSpending.HighBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                            ' Here the efficacy and futility spending is filled by
                            ' ComputeTotalSpentCumulativeAt rather than by the copy-and-sum calls
                            ' of the one-sided designs. The futility nominal level is taken from
                            ' the upper tail beyond the efficacy run's lower bound.
                            BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, .BoundaryEfficacySpending)
                            BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, .BoundaryFutilityEfficacySpending)
                            .BoundaryEfficacySpending.NominalLevel(stage) = efficacyLooks(lookIndex).Del(1).AlphaNom(stage)
                            .BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage))
                        Next
                    End With
                Next
            Case 6
                ' Design 6 runs two pairs, each through its own copies: efficacy with futility
                ' (kind 1), and harm with futility for harm (kind 2). Both pairs are always
                ' recomputed together, so they see the same extraLooks.
                Dim efficacyLooks(numStages + 1) As BoundaryCalculator.LookType
                Dim futilityLooks(numStages + 1) As BoundaryCalculator.LookType
                Dim harmLooks(numStages + 1) As BoundaryCalculator.LookType
                Dim futilityHarmLooks(numStages + 1) As BoundaryCalculator.LookType
                CopyLooksForEfficacy(numStages + 1, ConstantTable2.ConstantKeyValue(8), looks, efficacyLooks)
                CopyLooksForFutilityEfficacy(numStages + 1, ConstantTable2.ConstantKeyValue(8), looks, futilityLooks)
                CopyLooksForHarm(numStages + 1, ConstantTable2.ConstantKeyValue(8), looks, harmLooks)
                CopyLooksForFutilityHarm(numStages + 1, ConstantTable2.ConstantKeyValue(8), looks, futilityHarmLooks)
                ReDim extraLooks(looks(0).NumStages)
                For idx = 0 To looks(0).NumStages
                    extraLooks(idx) = 0
                Next
                ' With KeepOverlapped 0, each interim stage is checked for the two sides' inner
                ' bounds crossing. In direction 0 a crossing needs neither lower bound to equal
                ' missingValue in absolute value, and the negated efficacy lower bound to exceed
                ' the harm lower bound. For example, -0.5 and 0.3 give 0.5 > 0.3, so
                ' extraLooks(lookIndex) grows by one and both pairs are recomputed. The first
                ' stage without a crossing ends the scan.
                If futilityLooks(0).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    BoundaryCalculator.ComputeSpendingTables(1, efficacyLooks, futilityLooks, extraLooks, panel)
                    BoundaryCalculator.ComputeSpendingTables(2, harmLooks, futilityHarmLooks, extraLooks, panel)
                    For lookIndex = 0 To lastLook
                        For idx = 1 To looks(0).NumStages - 1
                            Select Case looks(lookIndex).BoundaryEfficacySpending.TestDirection
                                Case 0
                                    If Math.Abs(efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(idx)) <> missingValue And Math.Abs(harmLooks(lookIndex).Del(1).EffectiveBoundLow(idx)) <> missingValue And -efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(idx) > harmLooks(lookIndex).Del(1).EffectiveBoundLow(idx) Then
                                        extraLooks(lookIndex) += 1
                                        BoundaryCalculator.ComputeSpendingTables(1, efficacyLooks, futilityLooks, extraLooks, panel)
                                        BoundaryCalculator.ComputeSpendingTables(2, harmLooks, futilityHarmLooks, extraLooks, panel)
                                    Else
                                        Exit For
                                    End If
                                Case 1
                                    ' Direction 1 mirrors the test: an efficacy lower bound of 0.2
                                    ' against a harm lower bound of 0.6 gives 0.2 < -0.6, which is
                                    ' false, so the scan stops at that stage. Because Math.Abs is
                                    ' used, a bound equal to missingValue or to its negative also
                                    ' stops it.
                                    If Math.Abs(efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(idx)) <> missingValue And Math.Abs(harmLooks(lookIndex).Del(1).EffectiveBoundLow(idx)) <> missingValue And efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(idx) < -harmLooks(lookIndex).Del(1).EffectiveBoundLow(idx) Then
                                        extraLooks(lookIndex) += 1
                                        BoundaryCalculator.ComputeSpendingTables(1, efficacyLooks, futilityLooks, extraLooks, panel)
                                        BoundaryCalculator.ComputeSpendingTables(2, harmLooks, futilityHarmLooks, extraLooks, panel)
                                    Else
                                        Exit For
                                    End If
                            End Select
                        Next
                    Next
                Else
                    BoundaryCalculator.ComputeSpendingTables(1, efficacyLooks, futilityLooks, extraLooks, panel)
                    BoundaryCalculator.ComputeSpendingTables(2, harmLooks, futilityHarmLooks, extraLooks, panel)
                End If
                For copyIndex As Integer = 0 To numStages + 1
                    looks(copyIndex) = CType(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    looks(copyIndex).Sides = ConstantTable2.ConstantKeyValue(0)
                Next
                For lookIndex = 0 To lastLook
                    With looks(lookIndex)
                        For stage = 1 To .NumStages
                            ' In direction 0, efficacy and its futility bound are negated onto the
                            ' lower side, while the harm pair is kept as computed. Direction 1
                            ' negates the harm pair instead. Each side's cumulative spending is
                            ' copied from its own run. SumSpending then combines efficacy with
                            ' harm, and futility for efficacy with futility for harm, and stores
                            ' the sums in the efficacy and futility-for-efficacy functions.
                            Select Case .BoundaryEfficacySpending.TestDirection
                                Case 0
                                    .BoundaryEfficacySpending.LowBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                    .BoundaryFutilityEfficacySpending.HighBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                                    .BoundaryHarmSpending.HighBoundZ(stage) = harmLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                    .BoundaryFutilityHarmSpending.LowBoundZ(stage) = harmLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, .BoundaryFutilityEfficacySpending)
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, harmLooks(lookIndex).BoundaryEfficacySpending, .BoundaryHarmSpending)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futilityHarmLooks(lookIndex).BoundaryEfficacySpending, .BoundaryFutilityHarmSpending)
                                    BoundaryCalculator.SumSpending(stage, .BoundaryHarmSpending, .BoundaryEfficacySpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.SumSpending(stage, .BoundaryFutilityEfficacySpending, .BoundaryFutilityHarmSpending, .BoundaryFutilityEfficacySpending)
                                    ' The four nominal levels use the lower-tail and upper-tail
                                    ' forms described for design 4. In direction 0 the harm pair
                                    ' takes the upper-tail form, and in direction 1 it takes the
                                    ' lower-tail form.
                                    .BoundaryEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(.BoundaryEfficacySpending.LowBoundZ(stage))
                                    .BoundaryFutilityEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(.BoundaryFutilityEfficacySpending.HighBoundZ(stage))
                                    .BoundaryHarmSpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(.BoundaryHarmSpending.HighBoundZ(stage))
                                    .BoundaryFutilityHarmSpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(.BoundaryFutilityHarmSpending.LowBoundZ(stage))
                                Case 1
                                    .BoundaryEfficacySpending.HighBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                    .BoundaryFutilityEfficacySpending.LowBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                                    .BoundaryHarmSpending.LowBoundZ(stage) = -harmLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                    .BoundaryFutilityHarmSpending.HighBoundZ(stage) = -harmLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, .BoundaryFutilityEfficacySpending)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, harmLooks(lookIndex).BoundaryEfficacySpending, .BoundaryHarmSpending)
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futilityHarmLooks(lookIndex).BoundaryEfficacySpending, .BoundaryFutilityHarmSpending)
                                    BoundaryCalculator.SumSpending(stage, .BoundaryEfficacySpending, .BoundaryHarmSpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.SumSpending(stage, .BoundaryFutilityHarmSpending, .BoundaryFutilityEfficacySpending, .BoundaryFutilityEfficacySpending)
                                    .BoundaryEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(.BoundaryEfficacySpending.HighBoundZ(stage))
                                    .BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(.BoundaryFutilityEfficacySpending.LowBoundZ(stage))
                                    .BoundaryHarmSpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(.BoundaryHarmSpending.LowBoundZ(stage))
                                    .BoundaryFutilityHarmSpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(.BoundaryFutilityHarmSpending.HighBoundZ(stage))
                            End Select
                        Next
                    End With
                Next
            Case 7
                ' Design 7 repeats design 4 step for step, with no overlap scan, except that
                ' ComputeLookBoundaries takes the place of ComputeSpendingTables.
                Dim efficacyLooks(numStages + 1) As BoundaryCalculator.LookType
                Dim futilityLooks(numStages + 1) As BoundaryCalculator.LookType
                CopyLooksForEfficacy(numStages + 1, ConstantTable2.ConstantKeyValue(0), looks, efficacyLooks)
                CopyLooksForFutilityEfficacy(numStages + 1, ConstantTable2.ConstantKeyValue(0), looks, futilityLooks)
                ReDim extraLooks(looks(0).NumStages)
                For idx = 0 To looks(0).NumStages
                    extraLooks(idx) = 0
                Next
                BoundaryCalculator.ComputeLookBoundaries(1, efficacyLooks, futilityLooks, extraLooks, panel)
                For copyIndex As Integer = 0 To numStages + 1
                    looks(copyIndex) = CType(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    looks(copyIndex).Sides = ConstantTable2.ConstantKeyValue(0)
                Next
                For lookIndex = 0 To lastLook
                    With looks(lookIndex)
                        For stage = 1 To .NumStages
                            Select Case .BoundaryEfficacySpending.TestDirection
                                Case 0
                                    .BoundaryEfficacySpending.LowBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                    .BoundaryFutilityEfficacySpending.HighBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, .BoundaryFutilityEfficacySpending)
                                    .BoundaryEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(.BoundaryEfficacySpending.LowBoundZ(stage))
                                    .BoundaryFutilityEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(.BoundaryFutilityEfficacySpending.HighBoundZ(stage))
                                Case 1
                                    .BoundaryEfficacySpending.HighBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                    .BoundaryFutilityEfficacySpending.LowBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, .BoundaryFutilityEfficacySpending)
                                    .BoundaryEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(.BoundaryEfficacySpending.HighBoundZ(stage))
                                    .BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(.BoundaryFutilityEfficacySpending.LowBoundZ(stage))
                            End Select
                        Next
                    End With
                Next
            Case 8
                ' Design 8 follows design 5, including the overlap scan on the efficacy lower
                ' bound, with ComputeLookBoundaries in place of ComputeSpendingTables.
                Dim efficacyLooks(numStages + 1) As BoundaryCalculator.LookType
                Dim futilityLooks(numStages + 1) As BoundaryCalculator.LookType
                CopyLooksForEfficacy(numStages + 1, ConstantTable2.ConstantKeyValue(8), looks, efficacyLooks)
                CopyLooksForFutilityEfficacy(numStages + 1, ConstantTable2.ConstantKeyValue(8), looks, futilityLooks)
                ReDim extraLooks(looks(0).NumStages)
                For idx = 0 To looks(0).NumStages
                    extraLooks(idx) = 0
                Next
                If futilityLooks(0).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    BoundaryCalculator.ComputeLookBoundaries(1, efficacyLooks, futilityLooks, extraLooks, panel)
                    For lookIndex = 0 To lastLook
                        For idx = 1 To looks(0).NumStages - 1
                            If Not (efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(idx) < ConstantTable2.ConstantKeyValue(5)) Then
                                Exit For
                            End If
                            extraLooks(lookIndex) += 1
                            BoundaryCalculator.ComputeLookBoundaries(1, efficacyLooks, futilityLooks, extraLooks, panel)
                        Next
                    Next
                Else
                    BoundaryCalculator.ComputeLookBoundaries(1, efficacyLooks, futilityLooks, extraLooks, panel)
                End If
                ' As in design 5, the rebuilt looks get Sides ConstantKeyValue(8), and the harm
                ' bounds mirror the efficacy run's bounds.
                For copyIndex As Integer = 0 To numStages + 1
                    looks(copyIndex) = CType(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    looks(copyIndex).Sides = ConstantTable2.ConstantKeyValue(8)
                Next
                For lookIndex = 0 To lastLook
                    With looks(lookIndex)
                        For stage = 1 To .NumStages
                            .BoundaryEfficacySpending.HighBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                            .BoundaryFutilityEfficacySpending.LowBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                            .BoundaryHarmSpending.LowBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                            .BoundaryFutilityHarmSpending.HighBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                            BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, .BoundaryEfficacySpending)
                            BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, .BoundaryFutilityEfficacySpending)
                            .BoundaryEfficacySpending.NominalLevel(stage) = efficacyLooks(lookIndex).Del(1).AlphaNom(stage)
                            .BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage))
                        Next
                    End With
                Next
            Case 9
                ' Design 9 follows design 6, including the two-sided crossing scan, with
                ' ComputeLookBoundaries used for both the efficacy pair and the harm pair.
                Dim efficacyLooks(numStages + 1) As BoundaryCalculator.LookType
                Dim futilityLooks(numStages + 1) As BoundaryCalculator.LookType
                Dim harmLooks(numStages + 1) As BoundaryCalculator.LookType
                Dim futilityHarmLooks(numStages + 1) As BoundaryCalculator.LookType
                CopyLooksForEfficacy(numStages + 1, ConstantTable2.ConstantKeyValue(8), looks, efficacyLooks)
                CopyLooksForFutilityEfficacy(numStages + 1, ConstantTable2.ConstantKeyValue(8), looks, futilityLooks)
                CopyLooksForHarm(numStages + 1, ConstantTable2.ConstantKeyValue(8), looks, harmLooks)
                CopyLooksForFutilityHarm(numStages + 1, ConstantTable2.ConstantKeyValue(8), looks, futilityHarmLooks)
                ReDim extraLooks(looks(0).NumStages)
                For idx = 0 To looks(0).NumStages
                    extraLooks(idx) = 0
                Next
                If futilityLooks(0).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    BoundaryCalculator.ComputeLookBoundaries(1, efficacyLooks, futilityLooks, extraLooks, panel)
                    BoundaryCalculator.ComputeLookBoundaries(2, harmLooks, futilityHarmLooks, extraLooks, panel)
                    For lookIndex = 0 To lastLook
                        For idx = 1 To looks(0).NumStages - 1
                            Select Case looks(lookIndex).BoundaryEfficacySpending.TestDirection
                                Case 0
                                    If Math.Abs(efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(idx)) <> missingValue And Math.Abs(harmLooks(lookIndex).Del(1).EffectiveBoundLow(idx)) <> missingValue And -efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(idx) > harmLooks(lookIndex).Del(1).EffectiveBoundLow(idx) Then
                                        extraLooks(lookIndex) += 1
                                        BoundaryCalculator.ComputeLookBoundaries(1, efficacyLooks, futilityLooks, extraLooks, panel)
                                        BoundaryCalculator.ComputeLookBoundaries(2, harmLooks, futilityHarmLooks, extraLooks, panel)
                                    Else
                                        Exit For
                                    End If
                                Case 1
                                    If Math.Abs(efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(idx)) <> missingValue And Math.Abs(harmLooks(lookIndex).Del(1).EffectiveBoundLow(idx)) <> missingValue And efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(idx) < -harmLooks(lookIndex).Del(1).EffectiveBoundLow(idx) Then
                                        extraLooks(lookIndex) += 1
                                        BoundaryCalculator.ComputeLookBoundaries(1, efficacyLooks, futilityLooks, extraLooks, panel)
                                        BoundaryCalculator.ComputeLookBoundaries(2, harmLooks, futilityHarmLooks, extraLooks, panel)
                                    Else
                                        Exit For
                                    End If
                            End Select
                        Next
                    Next
                Else
                    BoundaryCalculator.ComputeLookBoundaries(1, efficacyLooks, futilityLooks, extraLooks, panel)
                    BoundaryCalculator.ComputeLookBoundaries(2, harmLooks, futilityHarmLooks, extraLooks, panel)
                End If
                For copyIndex As Integer = 0 To numStages + 1
                    looks(copyIndex) = CType(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    looks(copyIndex).Sides = ConstantTable2.ConstantKeyValue(0)
                Next
                For lookIndex = 0 To lastLook
                    With looks(lookIndex)
                        For stage = 1 To .NumStages
                            Select Case .BoundaryEfficacySpending.TestDirection
                                Case 0
                                    .BoundaryEfficacySpending.LowBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                    .BoundaryFutilityEfficacySpending.HighBoundZ(stage) = -efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                                    .BoundaryHarmSpending.HighBoundZ(stage) = harmLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                    .BoundaryFutilityHarmSpending.LowBoundZ(stage) = harmLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, .BoundaryFutilityEfficacySpending)
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, harmLooks(lookIndex).BoundaryEfficacySpending, .BoundaryHarmSpending)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futilityHarmLooks(lookIndex).BoundaryEfficacySpending, .BoundaryFutilityHarmSpending)
                                    BoundaryCalculator.SumSpending(stage, .BoundaryHarmSpending, .BoundaryEfficacySpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.SumSpending(stage, .BoundaryFutilityEfficacySpending, .BoundaryFutilityHarmSpending, .BoundaryFutilityEfficacySpending)
                                    .BoundaryEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(.BoundaryEfficacySpending.LowBoundZ(stage))
                                    .BoundaryFutilityEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(.BoundaryFutilityEfficacySpending.HighBoundZ(stage))
                                    .BoundaryHarmSpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(.BoundaryHarmSpending.HighBoundZ(stage))
                                    .BoundaryFutilityHarmSpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(.BoundaryFutilityHarmSpending.LowBoundZ(stage))
                                Case 1
                                    .BoundaryEfficacySpending.HighBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                    .BoundaryFutilityEfficacySpending.LowBoundZ(stage) = efficacyLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                                    .BoundaryHarmSpending.LowBoundZ(stage) = -harmLooks(lookIndex).Del(1).EffectiveBoundUp(stage)
                                    .BoundaryFutilityHarmSpending.HighBoundZ(stage) = -harmLooks(lookIndex).Del(1).EffectiveBoundLow(stage)
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, .BoundaryFutilityEfficacySpending)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, harmLooks(lookIndex).BoundaryEfficacySpending, .BoundaryHarmSpending)
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futilityHarmLooks(lookIndex).BoundaryEfficacySpending, .BoundaryFutilityHarmSpending)
                                    BoundaryCalculator.SumSpending(stage, .BoundaryEfficacySpending, .BoundaryHarmSpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.SumSpending(stage, .BoundaryFutilityHarmSpending, .BoundaryFutilityEfficacySpending, .BoundaryFutilityEfficacySpending)
                                    .BoundaryEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(.BoundaryEfficacySpending.HighBoundZ(stage))
                                    .BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(.BoundaryFutilityEfficacySpending.LowBoundZ(stage))
                                    .BoundaryHarmSpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(.BoundaryHarmSpending.LowBoundZ(stage))
                                    .BoundaryFutilityHarmSpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(.BoundaryFutilityHarmSpending.HighBoundZ(stage))
                            End Select
                        Next
                    End With
                Next
        End Select

        ' reportRow and lookIndex are reset before the upper pass, whose first argument is 1,
        ' because hvi receives both by reference. The pass returns two candidate values in solvedA
        ' and solvedB, fills upperTable, and solveFor then picks one value as chosenResult.
        reportRow = 0
        lookIndex = 0
        hvi(1, lookIndex, numStages, looks, reportRow, solvedA, solvedB, upperExtra1, upperExtra2, maxIterations, panel, meanDesign, solveFor, missingValue, valueFormat, timeFormat, zFormat, meanFormat, upperTable, rulers, header)
        result1 = solvedA
        result2 = solvedB
        If solveFor = 0 Then
            chosenResult = result1
        Else
            chosenResult = result2
        End If
        ' The lower pass and the report run only when checking is off, or when checkMode is 1 and
        ' the chosen result exceeds targetValue. With checking on, checkMode 1 and targetValue
        ' 100, a result of 120 continues, while 90 returns here with errorMessage untouched. Any
        ' other checkMode returns after the upper pass, whatever the result.
        If checkEnabled <> 0 AndAlso (checkMode <> 1 OrElse Not (chosenResult > targetValue)) Then
            Return
        End If
        ' The lower pass, whose first argument is 0, reuses solvedA and solvedB. After it, those
        ' two hold the lower values, and the upper values remain only in result1 and result2.
        hvi(0, lookIndex, numStages, looks, reportRow, solvedA, solvedB, lowerExtra1, lowerExtra2, maxIterations, panel, meanDesign, solveFor, missingValue, valueFormat, timeFormat, zFormat, meanFormat, lowerTable, rulers, header)
        lowResult1 = solvedA
        lowResult2 = solvedB
        If solveFor = 0 Then
            chosenLowResult = lowResult1
        Else
            chosenLowResult = lowResult2
        End If
        ' hva receives look 0's NumStagesFinal through lookIndex. lookIndex is then reset to 0 for
        ' the section writers that follow.
        lookIndex = looks(0).NumStagesFinal
        hva(reportCount, reportOption, checkEnabled, targetValue, n1, n2, chosenResult, chosenLowResult, lookIndex, reportRow, looks, testAlpha, boundScale, alphaFormat, sampleFormat, rulers, panelObjects, header)
        header.PageTitleSettings.Title = StringTable.GetString(875168)
        lookIndex = 0
        ' The optional sections are written in a fixed order: bounds, subjects, plots,
        ' probabilities, details, limit plots, limit tables. They receive the same reportRow,
        ' rulers and header by reference, so their order here is the order they are handed to the
        ' report.
        If showBounds <> 0 Then
            hvb(lookIndex, reportRow, numStages, looks, rulers, missingValue, sampleFormat, zFormat, timeFormat, valueFormat, reportObjects, header)
        End If
        ' The subject step runs when any of three panel flags is nonzero. subjectFlags is resized
        ' to 0..numStages before hvl receives it.
        If panelObjects(ConstantTable2.ConstantHashValue(1740)).ValueArray(0) <> 0 Or panelObjects(ConstantTable2.ConstantHashValue(1760)).ValueArray(0) <> 0 Or panelObjects(ConstantTable2.ConstantHashValue(1721)).ValueArray(0) <> 0 Then
            ReDim subjectFlags(numStages)
            hvl(lookIndex, groupSeq, subjects, looks, missingValue, panel, panelObjects, subjectFlags)
        End If
        ' The plot section is added only when groupSeq reports plots. The header flags must be set
        ' before InsertSectionPlots reads them.
        If groupSeq.NumPlots1 > 0 Then
            ' Only plotRulers(1) and plotRulers(2) are filled, one with a 2-column layout and one
            ' with a 7-column layout. header's picture flags and plotTitles are set before
            ' InsertSectionPlots receives them together with plotCount and sections.
            Dim plotRulers(2) As PassStructures.RulerType
            ArgumentPacker.SetRulerLayoutExtended(plotRulers(1), 2, ConstantTable2.ConstantKeyValue(11), ConstantTable2.ConstantKeyValue(50), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), 0, 0, 0, 0, 0, 0, 0)
            ArgumentPacker.SetRulerLayoutExtended(plotRulers(2), 7, ConstantTable2.ConstantKeyValue(142), ConstantTable2.ConstantKeyValue(68), ConstantTable2.ConstantKeyValue(143), ConstantTable2.ConstantKeyValue(144), ConstantTable2.ConstantKeyValue(132), ConstantTable2.ConstantKeyValue(145), ConstantTable2.ConstantKeyValue(146), 0, 0, 0, 0, 0, 0, 0)
            header.PictureSizeFlag = 9
            header.FirstSectionTitle = 1
            ReDim plotTitles(ConstantTable2.ConstantHashValue(76) - 1)
            ArgumentPacker.InsertSectionPlots(groupSeq.NumPlots1, StringTable.GetString(875146), 2, ConstantTable2.ConstantHashValue(1358), 1, groupSeq.WmfName1, plotCount, plotTitles, plotRulers, sections, header)
        End If
        If showProbabilities <> 0 Then
            hvc(lookIndex, reportRow, numStages, looks, rulers, missingValue, sampleFormat, zFormat, timeFormat, valueFormat, probFormat, powerFormat, reportObjects, header)
        End If
        If showDetails <> 0 Then
            hvd(lookIndex, reportRow, numStages, looks, rulers, missingValue, sampleFormat, zFormat, timeFormat, valueFormat, reportObjects, testAlpha, alphaFormat, meanFormat, deltaFormat, header)
        End If
        If showLimitPlots <> 0 Then
            ' The limit plot sections receive testAlpha, while the limit table sections below
            ' receive testBeta.
            WriteLimitSections(lookIndex, numStages, looks, reportRow, boundScale, testAlpha, alphaFormat, sampleFormat, valueFormat, powerFormat, boundFormat, reportObjects, rulers, header)
        End If
        If showLimitTables <> 0 Then
            WriteLimitTableSections(lookIndex, numStages, looks, reportRow, boundScale, testBeta, alphaFormat, sampleFormat, valueFormat, powerFormat, boundFormat, reportObjects, rulers, header)
        End If
        ' The two summary tables are written last, upper pass then lower pass, each with its own
        ' extras and table. Both calls receive solvedA and solvedB as the lower pass left them.
        WriteSummaryReport(1, lookIndex, numStages, looks, reportRow, solvedA, solvedB, upperExtra1, upperExtra2, maxIterations, pValue, showPValue, panel, meanDesign, solveFor, missingValue, valueFormat, timeFormat, zFormat, meanFormat, upperTable, rulers, header)
        WriteSummaryReport(0, lookIndex, numStages, looks, reportRow, solvedA, solvedB, lowerExtra1, lowerExtra2, maxIterations, pValue, showPValue, panel, meanDesign, solveFor, missingValue, valueFormat, timeFormat, zFormat, meanFormat, lowerTable, rulers, header)
    End Sub

    ''' <summary>
    ''' Unpacks one column of a numeric table that must have rows 1 to 6. Rows 1 to 4 go straight to
    ''' value1 through value4. Row 5 is rounded and raised to at least ConstantKeyValue(0), giving
    ''' both roundedValue and sampleValue. complement is ConstantKeyValue(0) minus value4. status
    ''' and errorCode are always reset to 0, and both limits get ConstantKeyValue(9), the value
    ''' FormatIfAbove returns Nothing for.
    ''' </summary>
    Private Sub LoadRowValues(ByRef status As Integer, ByRef errorCode As Integer, ByRef column As Integer, ByRef lowerLimit As Double, ByRef upperLimit As Double, ByRef value1 As Double, ByRef value2 As Double, ByRef marginValue As Double, ByRef extra1 As Double, ByRef extra2 As Double, ByRef value3 As Double, ByRef value4 As Double, ByRef roundedValue As Double, ByRef sampleValue As Double, ByRef table(,) As Double, ByRef complement As Double, ByRef inputSet As PassStructures.EquivalenceInputSet)
        status = 0
        errorCode = 0
        value1 = table(1, column)
        value2 = table(2, column)
        value3 = table(3, column)
        value4 = table(4, column)
        roundedValue = NumericHelpers.RoundHalfAway(table(5, column))
        If roundedValue < ConstantTable2.ConstantKeyValue(0) Then
            roundedValue = ConstantTable2.ConstantKeyValue(0)
        End If
        sampleValue = roundedValue
        ' The margin is taken as an absolute value, so a row 6 entry of -0.3 is stored as 0.3 and
        ' its sign has no effect.
        marginValue = Math.Abs(table(6, column))
        complement = ConstantTable2.ConstantKeyValue(0) - value4
        lowerLimit = ConstantTable2.ConstantKeyValue(9)
        upperLimit = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Derives each stage's sample sizes and information for one look from its totals at index 0
    ''' and its InfoPropsAct proportions. Each stage's sample sizes are the totals scaled by that
    ''' stage's proportion, so totals of 40 and 60 with proportion 0.5 give 20 and 30. InfoVal for
    ''' the stage is its proportion times InfoMaxVal.
    ''' </summary>
    Private Sub ComputeInformationLevels(ByRef look As BoundaryCalculator.LookType, ByRef varEstType As Integer)
        Dim lastStage As Integer, stage As Integer
        ' InfoVal and InfoMaxVal are reallocated here, indexed 0 to NumStages, replacing any array
        ' the caller set up. Sample1Size, Sample2Size, InfoPropsAct, Sig1K and Sig2K must already
        ' exist, with at least NumStages + 1 entries in each per-stage array.
        look.InfoVal = New Double(look.NumStages) {}
        look.InfoMaxVal = New Double(look.NumStages) {}
        lastStage = look.NumStages
        For stage = 1 To lastStage
            look.Sample1Size(stage) = look.Sample1Size(0) * look.InfoPropsAct(stage)
            look.Sample2Size(stage) = look.Sample2Size(0) * look.InfoPropsAct(stage)
            ' The numerator uses index 0 for both sigma and sample size, so InfoMaxVal is the same
            ' at every stage. For sigmas 2 and 3 with totals 40 and 60, it is 4/40 + 9/60 = 0.1 +
            ' 0.15 = 0.25. That sum is passed to InverseRatio with ConstantKeyValue(0) as the
            ' denominator.
            look.InfoMaxVal(stage) = InverseRatio(look.Sig1K(0) ^ 2 / look.Sample1Size(0) + look.Sig2K(0) ^ 2 / look.Sample2Size(0), ConstantTable2.ConstantKeyValue(0))
            look.InfoVal(stage) = look.InfoPropsAct(stage) * look.InfoMaxVal(stage)
        Next
        ' Index 0 follows the convention of the other per-stage arrays, holding the overall value,
        ' here the final stage's maximum information.
        look.InfoMaxVal(0) = look.InfoMaxVal(look.NumStages)
    End Sub

    ''' <summary>
    ''' Assigns the Clone of each source element from 0 to lastIndex into target. The target must
    ''' already have at least lastIndex + 1 slots, which the callers provide by declaring their
    ''' copies with numStages + 1 as the upper bound.
    ''' </summary>
    Private Sub CopyLooks(ByVal lastIndex As Integer, ByVal divisor As Double, ByRef source() As BoundaryCalculator.LookType, ByRef target() As BoundaryCalculator.LookType)
        Dim last As Integer = lastIndex
        Dim index As Integer = 0
        Do While index <= last
            target(index) = CType(source(index).Clone(), BoundaryCalculator.LookType)
            index += 1
        Loop
    End Sub

    ''' <summary>
    ''' Prepares copies for an efficacy run. Each clone gets Sides ConstantKeyValue(0),
    ''' AlternativeHypo 2 and TestAlpha divided by divisor, and keeps its spending functions as they
    ''' were. Callers pass ConstantKeyValue(8) for designs 3, 5, 6, 8 and 9 and ConstantKeyValue(0)
    ''' for designs 4 and 7. Afterwards they restore AlternativeHypo and the test levels from the
    ''' Hold fields and set Sides again.
    ''' </summary>
    Private Sub CopyLooksForEfficacy(ByVal lastIndex As Integer, ByVal divisor As Double, ByRef source() As BoundaryCalculator.LookType, ByRef target() As BoundaryCalculator.LookType)
        Dim last As Integer = lastIndex
        Dim index As Integer = 0
        Do While index <= last
            target(index) = CType(source(index).Clone(), BoundaryCalculator.LookType)
            target(index).Sides = ConstantTable2.ConstantKeyValue(0)
            target(index).TestAlpha = target(index).TestAlpha / divisor
            target(index).AlternativeHypo = 2
            index += 1
        Loop
    End Sub

    ''' <summary>
    ''' Does the same as CopyLooksForEfficacy, and also replaces each clone's efficacy slot with a
    ''' Clone of its harm spending function. Code that reads the efficacy slot of these copies, such
    ''' as the spending copies in designs 3, 6 and 9, therefore sees the harm settings and their
    ''' results.
    ''' </summary>
    Private Sub CopyLooksForHarm(ByVal lastIndex As Integer, ByVal divisor As Double, ByRef source() As BoundaryCalculator.LookType, ByRef target() As BoundaryCalculator.LookType)
        Dim last As Integer = lastIndex
        Dim index As Integer = 0
        Do While index <= last
            target(index) = CType(source(index).Clone(), BoundaryCalculator.LookType)
            target(index).Sides = ConstantTable2.ConstantKeyValue(0)
            target(index).TestAlpha = target(index).TestAlpha / divisor
            target(index).AlternativeHypo = 2
            target(index).BoundaryEfficacySpending = CType(target(index).BoundaryHarmSpending.Clone(), BoundaryCalculator.SpendingFnType)
            index += 1
        Loop
    End Sub

    ''' <summary>
    ''' Prepares futility copies. TestAlpha becomes TestBeta divided by divisor, so the run works at
    ''' the beta level, and the futility-for-efficacy spending function is moved into the efficacy
    ''' slot. Designs 4 to 9 read their futility spending totals back from that slot.
    ''' </summary>
    Private Sub CopyLooksForFutilityEfficacy(ByVal lastIndex As Integer, ByVal divisor As Double, ByRef source() As BoundaryCalculator.LookType, ByRef target() As BoundaryCalculator.LookType)
        Dim last As Integer = lastIndex
        Dim index As Integer = 0
        Do While index <= last
            target(index) = CType(source(index).Clone(), BoundaryCalculator.LookType)
            target(index).Sides = ConstantTable2.ConstantKeyValue(0)
            target(index).TestAlpha = target(index).TestBeta / divisor
            target(index).AlternativeHypo = 2
            target(index).BoundaryEfficacySpending = CType(target(index).BoundaryFutilityEfficacySpending.Clone(), BoundaryCalculator.SpendingFnType)
            index += 1
        Loop
    End Sub

    ''' <summary>
    ''' Works like CopyLooksForFutilityEfficacy but moves the futility-for-harm spending function
    ''' into the efficacy slot. Only designs 6 and 9 call it, for their second pair of runs.
    ''' </summary>
    Private Sub CopyLooksForFutilityHarm(ByVal lastIndex As Integer, ByVal divisor As Double, ByRef source() As BoundaryCalculator.LookType, ByRef target() As BoundaryCalculator.LookType)
        Dim last As Integer = lastIndex
        Dim index As Integer = 0
        Do While index <= last
            target(index) = CType(source(index).Clone(), BoundaryCalculator.LookType)
            target(index).Sides = ConstantTable2.ConstantKeyValue(0)
            target(index).TestAlpha = target(index).TestBeta / divisor
            target(index).AlternativeHypo = 2
            target(index).BoundaryEfficacySpending = CType(target(index).BoundaryFutilityHarmSpending.Clone(), BoundaryCalculator.SpendingFnType)
            index += 1
        Loop
    End Sub

    ''' <summary>
    ''' Returns ConstantKeyValue(0) divided by numerator/denominator, behind two guards. A
    ''' denominator not above ConstantKeyValue(5) makes the ratio ConstantKeyValue(5). A ratio not
    ''' above ConstantKeyValue(5) makes the result ConstantKeyValue(9), the same value that
    ''' FormatIfAbove returns Nothing for. ComputeInformationLevels passes the summed variance terms
    ''' as the numerator and ConstantKeyValue(0) as the denominator.
    ''' </summary>
    Private Function InverseRatio(ByVal numerator As Double, ByVal denominator As Double) As Double
        Dim ratio As Double
        If denominator > ConstantTable2.ConstantKeyValue(5) Then
            ratio = numerator / denominator
        Else
            ratio = ConstantTable2.ConstantKeyValue(5)
        End If
        Dim result As Double
        If ratio > ConstantTable2.ConstantKeyValue(5) Then
            result = ConstantTable2.ConstantKeyValue(0) / ratio
        Else
            result = ConstantTable2.ConstantKeyValue(9)
        End If
        Return result
    End Function

    ''' <summary>
    ''' Writes the limit sections through hvf, choosing the mode from the design. Designs 3, 6 and 9
    ''' write three sections, in modes 1, 2 and 3, when boundScale is 0, and one section in mode 1
    ''' otherwise. Every other design from 1 to 9 writes one section in mode 0, and a GSDesign
    ''' outside 1 to 9 writes nothing. Each call receives testAlpha and the shared reportRow and
    ''' header.
    ''' </summary>
    Private Sub WriteLimitSections(ByRef lookIndex As Integer, ByRef numStages As Integer, ByRef looks() As BoundaryCalculator.LookType, ByRef reportRow As Integer, ByRef boundScale As Integer, ByRef testAlpha As Double, ByRef alphaFormat As String, ByRef sampleFormat As String, ByRef valueFormat As String, ByRef powerFormat As String, ByRef boundFormat As String, ByRef reportObjects() As Object, ByRef rulers() As PassStructures.RulerType, ByRef header As PassStructures.HeType)
        Dim mode As Integer
        Select Case looks(0).GSDesign
            Case 1
                mode = 0
                hvf(mode, lookIndex, numStages, looks, reportRow, boundScale, testAlpha, alphaFormat, sampleFormat, valueFormat, powerFormat, boundFormat, reportObjects, rulers, header)
            Case 2
                mode = 0
                hvf(mode, lookIndex, numStages, looks, reportRow, boundScale, testAlpha, alphaFormat, sampleFormat, valueFormat, powerFormat, boundFormat, reportObjects, rulers, header)
            Case 3
                If boundScale = 0 Then
                    mode = 1
                    hvf(mode, lookIndex, numStages, looks, reportRow, boundScale, testAlpha, alphaFormat, sampleFormat, valueFormat, powerFormat, boundFormat, reportObjects, rulers, header)
                    mode = 2
                    hvf(mode, lookIndex, numStages, looks, reportRow, boundScale, testAlpha, alphaFormat, sampleFormat, valueFormat, powerFormat, boundFormat, reportObjects, rulers, header)
                    mode = 3
                    hvf(mode, lookIndex, numStages, looks, reportRow, boundScale, testAlpha, alphaFormat, sampleFormat, valueFormat, powerFormat, boundFormat, reportObjects, rulers, header)
                Else
                    mode = 1
                    hvf(mode, lookIndex, numStages, looks, reportRow, boundScale, testAlpha, alphaFormat, sampleFormat, valueFormat, powerFormat, boundFormat, reportObjects, rulers, header)
                End If
            Case 4
                mode = 0
                hvf(mode, lookIndex, numStages, looks, reportRow, boundScale, testAlpha, alphaFormat, sampleFormat, valueFormat, powerFormat, boundFormat, reportObjects, rulers, header)
            Case 5
                mode = 0
                hvf(mode, lookIndex, numStages, looks, reportRow, boundScale, testAlpha, alphaFormat, sampleFormat, valueFormat, powerFormat, boundFormat, reportObjects, rulers, header)
            Case 6
                If boundScale = 0 Then
                    mode = 1
                    hvf(mode, lookIndex, numStages, looks, reportRow, boundScale, testAlpha, alphaFormat, sampleFormat, valueFormat, powerFormat, boundFormat, reportObjects, rulers, header)
                    mode = 2
                    hvf(mode, lookIndex, numStages, looks, reportRow, boundScale, testAlpha, alphaFormat, sampleFormat, valueFormat, powerFormat, boundFormat, reportObjects, rulers, header)
                    mode = 3
                    hvf(mode, lookIndex, numStages, looks, reportRow, boundScale, testAlpha, alphaFormat, sampleFormat, valueFormat, powerFormat, boundFormat, reportObjects, rulers, header)
                Else
                    mode = 1
                    hvf(mode, lookIndex, numStages, looks, reportRow, boundScale, testAlpha, alphaFormat, sampleFormat, valueFormat, powerFormat, boundFormat, reportObjects, rulers, header)
                End If
            Case 7
                mode = 0
                hvf(mode, lookIndex, numStages, looks, reportRow, boundScale, testAlpha, alphaFormat, sampleFormat, valueFormat, powerFormat, boundFormat, reportObjects, rulers, header)
            Case 8
                mode = 0
                hvf(mode, lookIndex, numStages, looks, reportRow, boundScale, testAlpha, alphaFormat, sampleFormat, valueFormat, powerFormat, boundFormat, reportObjects, rulers, header)
            Case 9
                If boundScale = 0 Then
                    mode = 1
                    hvf(mode, lookIndex, numStages, looks, reportRow, boundScale, testAlpha, alphaFormat, sampleFormat, valueFormat, powerFormat, boundFormat, reportObjects, rulers, header)
                    mode = 2
                    hvf(mode, lookIndex, numStages, looks, reportRow, boundScale, testAlpha, alphaFormat, sampleFormat, valueFormat, powerFormat, boundFormat, reportObjects, rulers, header)
                    mode = 3
                    hvf(mode, lookIndex, numStages, looks, reportRow, boundScale, testAlpha, alphaFormat, sampleFormat, valueFormat, powerFormat, boundFormat, reportObjects, rulers, header)
                Else
                    mode = 1
                    hvf(mode, lookIndex, numStages, looks, reportRow, boundScale, testAlpha, alphaFormat, sampleFormat, valueFormat, powerFormat, boundFormat, reportObjects, rulers, header)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Works like WriteLimitSections for the table sections through hvh, with two differences.
    ''' Designs 3, 6 and 9 with boundScale 0 write modes 1 and 2 only, and testBeta is passed in
    ''' place of testAlpha.
    ''' </summary>
    Private Sub WriteLimitTableSections(ByRef lookIndex As Integer, ByRef numStages As Integer, ByRef looks() As BoundaryCalculator.LookType, ByRef reportRow As Integer, ByRef boundScale As Integer, ByRef testBeta As Double, ByRef alphaFormat As String, ByRef sampleFormat As String, ByRef valueFormat As String, ByRef powerFormat As String, ByRef boundFormat As String, ByRef reportObjects() As Object, ByRef rulers() As PassStructures.RulerType, ByRef header As PassStructures.HeType)
        Dim mode As Integer
        Select Case looks(0).GSDesign
            Case 1
                mode = 0
                hvh(mode, lookIndex, numStages, looks, reportRow, boundScale, testBeta, alphaFormat, sampleFormat, valueFormat, powerFormat, boundFormat, reportObjects, rulers, header)
            Case 2
                mode = 0
                hvh(mode, lookIndex, numStages, looks, reportRow, boundScale, testBeta, alphaFormat, sampleFormat, valueFormat, powerFormat, boundFormat, reportObjects, rulers, header)
            Case 3
                If boundScale = 0 Then
                    mode = 1
                    hvh(mode, lookIndex, numStages, looks, reportRow, boundScale, testBeta, alphaFormat, sampleFormat, valueFormat, powerFormat, boundFormat, reportObjects, rulers, header)
                    mode = 2
                    hvh(mode, lookIndex, numStages, looks, reportRow, boundScale, testBeta, alphaFormat, sampleFormat, valueFormat, powerFormat, boundFormat, reportObjects, rulers, header)
                Else
                    mode = 1
                    hvh(mode, lookIndex, numStages, looks, reportRow, boundScale, testBeta, alphaFormat, sampleFormat, valueFormat, powerFormat, boundFormat, reportObjects, rulers, header)
                End If
            Case 4
                mode = 0
                hvh(mode, lookIndex, numStages, looks, reportRow, boundScale, testBeta, alphaFormat, sampleFormat, valueFormat, powerFormat, boundFormat, reportObjects, rulers, header)
            Case 5
                mode = 0
                hvh(mode, lookIndex, numStages, looks, reportRow, boundScale, testBeta, alphaFormat, sampleFormat, valueFormat, powerFormat, boundFormat, reportObjects, rulers, header)
            Case 6
                If boundScale = 0 Then
                    mode = 1
                    hvh(mode, lookIndex, numStages, looks, reportRow, boundScale, testBeta, alphaFormat, sampleFormat, valueFormat, powerFormat, boundFormat, reportObjects, rulers, header)
                    mode = 2
                    hvh(mode, lookIndex, numStages, looks, reportRow, boundScale, testBeta, alphaFormat, sampleFormat, valueFormat, powerFormat, boundFormat, reportObjects, rulers, header)
                Else
                    mode = 1
                    hvh(mode, lookIndex, numStages, looks, reportRow, boundScale, testBeta, alphaFormat, sampleFormat, valueFormat, powerFormat, boundFormat, reportObjects, rulers, header)
                End If
            Case 7
                mode = 0
                hvh(mode, lookIndex, numStages, looks, reportRow, boundScale, testBeta, alphaFormat, sampleFormat, valueFormat, powerFormat, boundFormat, reportObjects, rulers, header)
            Case 8
                mode = 0
                hvh(mode, lookIndex, numStages, looks, reportRow, boundScale, testBeta, alphaFormat, sampleFormat, valueFormat, powerFormat, boundFormat, reportObjects, rulers, header)
            Case 9
                If boundScale = 0 Then
                    mode = 1
                    hvh(mode, lookIndex, numStages, looks, reportRow, boundScale, testBeta, alphaFormat, sampleFormat, valueFormat, powerFormat, boundFormat, reportObjects, rulers, header)
                    mode = 2
                    hvh(mode, lookIndex, numStages, looks, reportRow, boundScale, testBeta, alphaFormat, sampleFormat, valueFormat, powerFormat, boundFormat, reportObjects, rulers, header)
                Else
                    mode = 1
                    hvh(mode, lookIndex, numStages, looks, reportRow, boundScale, testBeta, alphaFormat, sampleFormat, valueFormat, powerFormat, boundFormat, reportObjects, rulers, header)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Writes one summary table from a table filled by an hvi pass, where passIndex 0 is the lower
    ''' pass and any other value the upper pass. Heading lines, hypothesis text and column titles
    ''' are written once, before the first row. Then one packed row per stage follows, then the
    ''' footers and FinishReportTable. If numStages is 0, no heading or row is written, only the
    ''' footers.
    ''' </summary>
    Private Sub WriteSummaryReport(ByRef passIndex As Integer, ByRef lookIndex As Integer, ByRef numStages As Integer, ByRef looks() As BoundaryCalculator.LookType, ByRef rowCount As Integer, ByRef result1 As Double, ByRef result2 As Double, ByRef extra1 As Double, ByRef extra2 As Double, ByRef maxIterations As Integer, ByRef pValue As Double, ByRef showPValue As Boolean, ByRef panel As PASS_2025.PanelFrm, ByRef meanDesign As BoundaryCalculator.GSMeanType, ByRef solveFor As Integer, ByRef missingValue As Double, ByRef valueFormat As String, ByRef timeFormat As String, ByRef zFormat As String, ByRef meanFormat As String, ByRef table(,) As Object, ByRef rulers() As PassStructures.RulerType, ByRef header As PassStructures.HeType)
        Dim altHypo As Integer
        Dim deltaIndex As Integer = 1
        Dim titleDone As Integer = 0
        rowCount = 0
        For row As Integer = 1 To numStages
            ' rowCount is reset to 0 above and goes up with every row, so this block runs only for
            ' row 1. titleDone, set inside the block, guards the same thing.
            If rowCount = 0 Or titleDone = 0 Then
                titleDone = 1
                If passIndex = 0 Then
                    If looks(0).AlternativeHypo = 1 Then
                        ArgumentPacker.SetReportTitle(StringTable.GetString(1024187), 0, header)
                    Else
                        ArgumentPacker.SetReportTitle(StringTable.GetString(1024226), 0, header)
                    End If
                Else
                    ' The upper-pass title ends with Delta as text, so means of 10 and 8 show 2.
                    ArgumentPacker.SetReportTitle(StringTable.GetString(1024288) & CStr(looks(lookIndex).Del(deltaIndex).Delta), 0, header)
                End If
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1024261), 0, TextFormatter.FormatValue(maxIterations, 0), 0, header, 3)
                ArgumentPacker.AddSubheading1Indexed(PseudoRandom.FormatValueLine(pValue, showPValue, StringTable.GetString(1031581)), 2, header, 3)
                BoundaryCalculator.ValidateLookupBindings(looks(0), header)
                BoundaryCalculator.ValidateLookupDesign(solveFor, looks(0), header)
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1031600), 0, looks(0).AltHypoStr, 0, header, 3)
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1031624), 0, looks(0).NoninferiorityMargin, 0, header, 3)
                ' For the lower pass, the heading shows the shifted mean. With SecondMoment 8 and
                ' margin 1, AlternativeHypo 1 shows 8 - 1 = 7 and any other value shows 8 + 1 = 9.
                ' The difference line shows -1 or 1 to match.
                If passIndex = 0 Then
                    If looks(0).AlternativeHypo = 1 Then
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1031761), 0, looks(0).Del(deltaIndex).SecondMoment & StringTable.GetString(1031842) & looks(0).Del(deltaIndex).SecondMoment & StringTable.GetString(1031809) & looks(0).NoninferiorityMargin & StringTable.GetString(1031922) & (looks(0).Del(deltaIndex).SecondMoment - looks(0).NoninferiorityMargin), 0, header, 3)
                    Else
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1031761), 0, looks(0).Del(deltaIndex).SecondMoment & StringTable.GetString(1031918) & looks(0).Del(deltaIndex).SecondMoment & StringTable.GetString(1031901) & looks(0).NoninferiorityMargin & StringTable.GetString(1031922) & (looks(0).Del(deltaIndex).SecondMoment + looks(0).NoninferiorityMargin), 0, header, 3)
                    End If
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1018695), 0, looks(0).Del(deltaIndex).SecondMoment, 0, header, 3)
                    altHypo = looks(0).AlternativeHypo
                    If altHypo = 1 Then
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1018814), 0, StringTable.GetString(1018806) & CStr(-looks(0).NoninferiorityMargin), 0, header, 3)
                    Else
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1018814), 0, StringTable.GetString(1018798) & CStr(looks(0).NoninferiorityMargin), 0, header, 3)
                    End If
                Else
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1031761), 0, looks(0).Del(deltaIndex).FirstMoment, 0, header, 3)
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1018695), 0, looks(0).Del(deltaIndex).SecondMoment, 0, header, 3)
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1018814), 0, looks(0).Del(deltaIndex).Delta, 0, header, 3)
                End If
                ' The column titles follow the design. For designs 2, 5 and 8 this block also sets
                ' looks(0).AlternativeHypo to 2. That change stays in the caller's array, where
                ' the second WriteSummaryReport call and any later reader see it. Designs 5, 6, 8
                ' and 9 choose their first title line from AlternativeHypo.
                Select Case looks(0).GSDesign
                    Case 1
                        ArgumentPacker.AddColumnTitlesFour("", 0, "", 0, StringTable.GetString(1016894), 0, StringTable.GetString(1016934), 0, header)
                        ArgumentPacker.AddColumnTitlesFour(StringTable.GetString(1016969), 0, StringTable.GetString(1016975), 0, StringTable.GetString(1016934), 0, StringTable.GetString(1016961), 0, header)
                    Case 2, 3
                        If looks(0).GSDesign = 2 Then
                            looks(0).AlternativeHypo = 2
                        End If
                        ArgumentPacker.AddColumnTitlesFour("", 0, "", 0, StringTable.GetString(1017085), 0, StringTable.GetString(1017058), 0, header)
                        ArgumentPacker.AddColumnTitlesSix(StringTable.GetString(1016969), 0, StringTable.GetString(1016975), 0, StringTable.GetString(1016934), 0, StringTable.GetString(1016961), 0, StringTable.GetString(1016934), 0, StringTable.GetString(1016961), 0, header)
                    Case 4
                        ArgumentPacker.AddColumnTitlesFour("", 0, "", 0, StringTable.GetString(1017144), 0, StringTable.GetString(1017089), 0, header)
                        ArgumentPacker.AddColumnTitlesSix(StringTable.GetString(1016969), 0, StringTable.GetString(1016975), 0, StringTable.GetString(1016934), 0, StringTable.GetString(1016961), 0, StringTable.GetString(1016934), 0, StringTable.GetString(1016961), 0, header)
                    Case 5, 6
                        If looks(0).GSDesign = 5 Then
                            looks(0).AlternativeHypo = 2
                        End If
                        If looks(0).AlternativeHypo = 2 Then
                            ArgumentPacker.AddColumnTitlesSeven("", 0, "", 0, StringTable.GetString(1017198), 0, "", 0, "", 0, "", 0, StringTable.GetString(1017273), 0, header)
                        Else
                            ArgumentPacker.AddColumnTitlesSeven("", 0, "", 0, StringTable.GetString(1017243), 0, "", 0, "", 0, "", 0, StringTable.GetString(1021915), 0, header)
                        End If
                        ArgumentPacker.AddColumnTitlesNine("", 0, "", 0, StringTable.GetString(1017085), 0, "", 0, StringTable.GetString(1020062), 0, "", 0, StringTable.GetString(1020035), 0, "", 0, StringTable.GetString(1020300), 0, header)
                        ArgumentPacker.AddColumnTitlesTen(StringTable.GetString(1016969), 0, StringTable.GetString(1016975), 0, StringTable.GetString(1020535), 0, StringTable.GetString(1020619), 0, StringTable.GetString(1020535), 0, StringTable.GetString(1020619), 0, StringTable.GetString(1020535), 0, StringTable.GetString(1020619), 0, StringTable.GetString(1020535), 0, StringTable.GetString(1020619), 0, header)
                    Case 7
                        ArgumentPacker.AddColumnTitlesFour("", 0, "", 0, StringTable.GetString(1017144), 0, StringTable.GetString(1017089), 0, header)
                        ArgumentPacker.AddColumnTitlesSix(StringTable.GetString(1016969), 0, StringTable.GetString(1016975), 0, StringTable.GetString(1016934), 0, StringTable.GetString(1016961), 0, StringTable.GetString(1016934), 0, StringTable.GetString(1016961), 0, header)
                    Case 8, 9
                        If looks(0).GSDesign = 8 Then
                            looks(0).AlternativeHypo = 2
                        End If
                        If looks(0).AlternativeHypo = 2 Then
                            ArgumentPacker.AddColumnTitlesSeven("", 0, "", 0, StringTable.GetString(1017198), 0, "", 0, "", 0, "", 0, StringTable.GetString(1017273), 0, header)
                        Else
                            ArgumentPacker.AddColumnTitlesSeven("", 0, "", 0, StringTable.GetString(1017243), 0, "", 0, "", 0, "", 0, StringTable.GetString(1021915), 0, header)
                        End If
                        ArgumentPacker.AddColumnTitlesNine("", 0, "", 0, StringTable.GetString(1017085), 0, "", 0, StringTable.GetString(1020062), 0, "", 0, StringTable.GetString(1020035), 0, "", 0, StringTable.GetString(1020300), 0, header)
                        ArgumentPacker.AddColumnTitlesTen(StringTable.GetString(1016969), 0, StringTable.GetString(1016975), 0, StringTable.GetString(1020535), 0, StringTable.GetString(1020619), 0, StringTable.GetString(1020535), 0, StringTable.GetString(1020619), 0, StringTable.GetString(1020535), 0, StringTable.GetString(1020619), 0, StringTable.GetString(1020535), 0, StringTable.GetString(1020619), 0, header)
                End Select
            End If
            rowCount += 1
            ' Each row packs table columns 0 and 1, followed by columns from 4 upward: columns 4
            ' and 5 for design 1, 4 to 7 for designs 2, 3, 4 and 7, and 4 to 11 for designs 5, 6,
            ' 8 and 9. Columns 2 and 3 are never printed here. A GSDesign outside 1 to 9 still
            ' counts the row but packs nothing.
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
        ArgumentPacker.AddFooter1Indexed(StringTable.GetString(1043459), 0, header, 0)
        ' The footer depends on solveFor: a value of 1 adds a fixed line, and any other value adds
        ' a line ending with extra1 converted to text.
        If solveFor = 1 Then
            ArgumentPacker.AddFooter1Indexed("", 0, header, 0)
            ArgumentPacker.AddFooter1Indexed(StringTable.GetString(1043617), 0, header, 0)
        Else
            ArgumentPacker.AddFooter1Indexed("", 0, header, 0)
            ArgumentPacker.AddFooter1Indexed(StringTable.GetString(1043844) & CStr(extra1), 0, header, 0)
        End If
        ArgumentPacker.FinishReportTable(header, 1, -1, "", "", 0, PASS_2025.Enums._Precision.Zero, ConstantTable2.ConstantSingleValue(0), ConstantTable2.ConstantSingleValue(1), ConstantTable2.ConstantSingleValue(2), 1, ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(1), ConstantTable2.ConstantSingleValue(1), ConstantTable2.ConstantSingleValue(1), ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(2))
    End Sub

    ''' <summary>
    ''' Formats a value only past a given index. Index 2 with limit 3 gives an empty string, and
    ''' index 4 with limit 3 gives the value formatted with formatText. If the index is past the
    ''' limit but the value equals ConstantKeyValue(9), the result stays Nothing rather than an
    ''' empty string, so callers must accept Nothing.
    ''' </summary>
    Private Function FormatIfAbove(ByRef index As Integer, ByRef limit As Integer, ByRef value As Double, ByRef formatText As String) As String
        Dim result As String = Nothing
        If index <= limit Then
            result = ""
        ElseIf value <> ConstantTable2.ConstantKeyValue(9) Then
            result = TextFormatter.FormatWithPattern(value, formatText)
        End If
        Return result
    End Function

    ''' <summary>
    ''' Sets the up/down flag of each boundary line in the chart parameters from the design and
    ''' looks(0).AlternativeHypo, and lines set together always get opposite flags. Designs 2, 5 and
    ''' 8 use fixed flags. The other designs need AlternativeHypo to be 1 or 2, and any other value
    ''' leaves the flags untouched. For example, design 4 with AlternativeHypo 1 sets index 2 to 0
    ''' and index 4 to 1. Designs 1 to 3 touch only indexes 2 and 3, and designs 7 to 9 only indexes
    ''' 4 and 5.
    ''' </summary>
    Private Sub SetPlotLineDirections(ByRef chartParams As ChartModel.SpInParmsType, ByRef looks() As BoundaryCalculator.LookType)
        With chartParams.GSParms
            Dim altHypo As Integer = looks(0).AlternativeHypo
            Select Case looks(0).GSDesign
                Case 1
                    Select Case altHypo
                        Case 1
                            .LineUpDown(2) = 0
                        Case 2
                            .LineUpDown(2) = 1
                    End Select
                Case 2
                    .LineUpDown(2) = 1
                    .LineUpDown(3) = 0
                Case 3
                    Select Case altHypo
                        Case 1
                            .LineUpDown(2) = 0
                            .LineUpDown(3) = 1
                        Case 2
                            .LineUpDown(2) = 1
                            .LineUpDown(3) = 0
                    End Select
                Case 4
                    Select Case altHypo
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
                Case 6
                    Select Case altHypo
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
                    Select Case altHypo
                        Case 1
                            .LineUpDown(4) = 1
                        Case 2
                            .LineUpDown(4) = 0
                    End Select
                Case 8
                    .LineUpDown(4) = 0
                    .LineUpDown(5) = 1
                Case 9
                    Select Case altHypo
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
    ''' Copies the design-level fields and the four spending functions from one look to another,
    ''' leaving sample sizes, information arrays and Del untouched. After the copy it calls
    ''' AllocateSpendingArrays on the four functions of both source and target, each sized by its
    ''' own look's NumStages. The loop in RunGroupSequentialMeansDesign therefore passes look 0's
    ''' spending functions to AllocateSpendingArrays once for every stage it copies to.
    ''' </summary>
    Private Sub CopyDesignSettings(ByRef source As BoundaryCalculator.LookType, ByRef target As BoundaryCalculator.LookType)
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
