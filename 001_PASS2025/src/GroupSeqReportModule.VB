Partial Module GroupSeqReportModule

    Private Sub RunGroupSequentialDesign(ByRef solveType As Integer, ByRef targetValue As Double, ByRef checkType As Integer, ByRef infoType As Integer,
                                         ByRef dropout1 As Double, ByRef dropout2 As Double, ByRef accrualTime As Double, ByRef totalTime As Double,
                                         ByRef accrualFlag As Integer, ByRef accrualPercent As Double, ByRef accrualShape As Double, ByRef lookTimes() As Double,
                                         ByRef mean1 As Double, ByRef mean2 As Double, ByRef nim As Double, ByRef sigma1 As Double, ByRef sigma2 As Double,
                                         ByRef alpha As Double, ByRef n1 As Double, ByRef n2 As Double, ByRef resultA2 As Double, ByRef resultB2 As Double,
                                         ByRef resultA1 As Double, ByRef resultB1 As Double, ByRef result1 As Double, ByRef result2 As Double,
                                         ByRef infiniteBound As Double, ByRef reportOption As Integer, ByRef reportValue1 As Double, ByRef reportValue2 As Double,
                                         ByRef decimalPlaces As Double, ByRef referenceMean As Double, ByRef lookData() As BoundaryCalculator.LookType,
                                         ByRef numStages As Integer, ByRef firstLook As Integer, ByRef look As Integer, ByRef lastLook As Integer,
                                         ByRef msg As Integer, ByRef randomSeed As Double, ByRef useRandom As Boolean, ByRef overlapCounts() As Integer,
                                         ByRef plotFlags() As Integer, ByRef errorMessage As String, ByRef opt As Integer,
                                         ByRef showSummary As Integer, ByRef showDetails As Integer, ByRef showBoundaries As Integer,
                                         ByRef showBoundaryTables As Integer, ByRef showBoundaryCharts As Integer,
                                         ByRef panelObjects() As PassStructures.PanelObjType, ByRef reportData() As Object, ByRef plotIndex As Integer,
                                         ByRef baseValue As Integer, ByRef sections() As PassStructures.SectionListType, ByRef boundaryScale As Integer,
                                         ByRef resultChoice As Integer, ByRef valueText1 As String, ByRef valueText2 As String, ByRef valueText3 As String,
                                         ByRef valueText4 As String, ByRef valueText5 As String, ByRef valueText6 As String, ByRef valueText7 As String,
                                         ByRef valueText8 As String, ByRef valueText9 As String, ByRef valueText10 As String, ByRef valueText11 As String,
                                         ByRef testAlpha As Double, ByRef testBeta As Double, ByRef plotNames() As String,
                                         ByRef subjects() As BoundaryCalculator.GSSubjectType, ByRef gsData As BoundaryCalculator.GroupSequentialType,
                                         ByRef meanData As BoundaryCalculator.GSMeanType, ByRef rulers() As PassStructures.RulerType,
                                         ByRef panel As PASS_2025.PanelFrm, ByRef he As PassStructures.HeType)

        Dim valueA As Double
        Dim valueB As Double
        Dim table1(,) As Object
        Dim table2(,) As Object
        Dim stageFlags1() As Integer
        Dim stageFlags2() As Integer
        Dim values1() As Double
        Dim values2() As Double
        Dim values3() As Double
        Dim values4() As Double
        Dim bound1A As Double
        Dim bound1B As Double
        Dim bound2A As Double
        Dim bound2B As Double
        Dim infoSpacing As Object
        Dim stage As Integer
        Dim stageIndex As Integer
        Dim index As Integer
        Dim direction As Integer
        Dim betaValue As Double
        Dim accrualGamma As Double
        Dim outputFlag As Integer
        Dim count1 As Integer
        Dim count2 As Integer
        Dim rowValues1() As Double
        Dim rowValues2() As Double
        Dim rowText1 As String
        Dim rowText2 As String
        Dim listText1 As String
        Dim listText2 As String
        Dim errorCode As Integer
        Dim numLooks As Integer = CInt(panelObjects(ConstantTable2.ConstantHashValue(1637)).ValueArray(0))

        ReDim lookData(numLooks + 1)
        infiniteBound = ConstantTable2.ConstantKeyValue(20)
        valueText7 = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(1711)).ValueArray(0), decimalPlaces)
        valueText3 = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(1712)).ValueArray(0), decimalPlaces)
        valueText10 = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(1709)).ValueArray(0), decimalPlaces)
        valueText9 = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(1264)).ValueArray(0), decimalPlaces)
        valueText2 = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(1713)).ValueArray(0), decimalPlaces)
        valueText5 = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(1714)).ValueArray(0), decimalPlaces)
        valueText6 = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(1985)).ValueArray(0), decimalPlaces)
        valueText1 = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(1715)).ValueArray(0), decimalPlaces)
        valueText8 = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(1718)).ValueArray(0), decimalPlaces)
        valueText4 = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(1716)).ValueArray(0), decimalPlaces)
        valueText11 = TextFormatter.BuildNumberFormat(panelObjects(ConstantTable2.ConstantHashValue(1717)).ValueArray(0), decimalPlaces)
        meanData.VarEstType = 1
        meanData.CCType = CInt(panelObjects(ConstantTable2.ConstantHashValue(1630)).ValueArray(0))
        meanData.ZeroMethod = CInt(panelObjects(ConstantTable2.ConstantHashValue(1986)).ValueArray(0))
        meanData.ZeroValue = NumericHelpers.AbsoluteNumber(panelObjects(ConstantTable2.ConstantHashValue(1521)).ValueArray(0))
        boundaryScale = CInt(panelObjects(ConstantTable2.ConstantHashValue(1652)).ValueArray(0))
        lookData(0).GSDesign = CInt(panelObjects(ConstantTable2.ConstantHashValue(1645)).ValueArray(0) + 1)
        msg = CInt(panelObjects(ConstantTable2.ConstantHashValue(1695)).ValueArray(0))
        If msg < ConstantTable2.ConstantHashValue(2) Then
            msg = ConstantTable2.ConstantHashValue(541)
        End If

        resultChoice = CInt(panelObjects(ConstantTable2.ConstantHashValue(1699)).ValueArray(0))
        Select Case lookData(0).GSDesign
            Case 1
                lookData(0).GSDesign = 1
            Case 2
                lookData(0).GSDesign = ConstantTable2.ConstantHashValue(7)
            Case 3
                lookData(0).GSDesign = ConstantTable2.ConstantHashValue(6)
        End Select
        showSummary = CInt(panelObjects(ConstantTable2.ConstantHashValue(1703)).ValueArray(0))
        showDetails = CInt(panelObjects(ConstantTable2.ConstantHashValue(1704)).ValueArray(0))
        showBoundaries = CInt(panelObjects(ConstantTable2.ConstantHashValue(1705)).ValueArray(0))
        showBoundaryTables = CInt(panelObjects(ConstantTable2.ConstantHashValue(1706)).ValueArray(0))
        showBoundaryCharts = CInt(panelObjects(ConstantTable2.ConstantHashValue(1707)).ValueArray(0))

        Select Case lookData(0).GSDesign
            Case 1
                lookData(0).AlternativeHypo = CInt(panelObjects(ConstantTable2.ConstantHashValue(670)).ValueArray(0) + 1)
                opt = 1
                meanData.AltHypoBasic = lookData(0).AlternativeHypo
            Case 2
                lookData(0).AlternativeHypo = 0
                opt = ConstantTable2.ConstantHashValue(2)
                meanData.AltHypoBasic = 0
            Case 3
                lookData(0).AlternativeHypo = CInt(panelObjects(ConstantTable2.ConstantHashValue(1649)).ValueArray(0) + 1)
                opt = ConstantTable2.ConstantHashValue(2)
                meanData.AltHypoBasic = 0
            Case 4
                lookData(0).AlternativeHypo = CInt(panelObjects(ConstantTable2.ConstantHashValue(670)).ValueArray(0) + 1)
                opt = 1
                meanData.AltHypoBasic = lookData(0).AlternativeHypo
            Case 5
                lookData(0).AlternativeHypo = 0
                opt = ConstantTable2.ConstantHashValue(2)
                meanData.AltHypoBasic = 0
            Case 6
                lookData(0).AlternativeHypo = CInt(panelObjects(ConstantTable2.ConstantHashValue(1649)).ValueArray(0) + 1)
                opt = ConstantTable2.ConstantHashValue(2)
                meanData.AltHypoBasic = 0
            Case 7
                lookData(0).AlternativeHypo = CInt(panelObjects(ConstantTable2.ConstantHashValue(670)).ValueArray(0) + 1)
                opt = 1
                meanData.AltHypoBasic = lookData(0).AlternativeHypo
            Case 8
                lookData(0).AlternativeHypo = 0
                opt = ConstantTable2.ConstantHashValue(2)
                meanData.AltHypoBasic = 0
            Case 9
                lookData(0).AlternativeHypo = CInt(panelObjects(ConstantTable2.ConstantHashValue(1649)).ValueArray(0) + 1)
                opt = ConstantTable2.ConstantHashValue(2)
                meanData.AltHypoBasic = 0
        End Select
        lookData(0).AlternativeHypoHold = lookData(0).AlternativeHypo
        Select Case lookData(0).AlternativeHypo
            Case 0
                lookData(0).Sides = ConstantTable2.ConstantKeyValue(8)
                lookData(0).AltHypoStr = StringTable.GetString(1085030)
            Case 1
                lookData(0).Sides = ConstantTable2.ConstantKeyValue(0)
                lookData(0).AltHypoStr = StringTable.GetString(1081749)
            Case 2
                lookData(0).Sides = ConstantTable2.ConstantKeyValue(0)
                lookData(0).AltHypoStr = StringTable.GetString(1081851)
        End Select
        Select Case lookData(0).GSDesign
            Case ConstantTable2.ConstantHashValue(12)
                lookData(0).AltHypoStr = StringTable.GetString(1081813)
            Case ConstantTable2.ConstantHashValue(8)
                lookData(0).AltHypoStr = StringTable.GetString(1081813)
            Case ConstantTable2.ConstantHashValue(25)
                lookData(0).AltHypoStr = StringTable.GetString(1081813)
        End Select

        With lookData(0)
            .Mean1Design = mean1
            .Mean2Design = mean2
            .NoninferiorityMargin = nim
            .DeltaDesign = .Mean1Design - .Mean2Design
            .DeltaData = .DeltaDesign
            count1 = 0
            count2 = 0
            rowValues1 = New Double(ConstantTable2.ConstantHashValue(2) - 1) {}
            rowValues2 = New Double(ConstantTable2.ConstantHashValue(2) - 1) {}
            listText1 = ""
            listText2 = ""
            rowText1 = CStr(panelObjects(ConstantTable2.ConstantHashValue(1987)).ValueArray(0))
            rowText2 = CStr(panelObjects(ConstantTable2.ConstantHashValue(1988)).ValueArray(0))
            DelimitedTextParser.ParseNumbersInRange(rowText1, StringTable.GetString(1081901), ConstantTable2.ConstantKeyValue(140), ConstantTable2.ConstantKeyValue(141), count1, rowValues1, listText1)
            DelimitedTextParser.ParseNumbersInRange(rowText2, StringTable.GetString(1081901), ConstantTable2.ConstantKeyValue(140), ConstantTable2.ConstantKeyValue(141), count2, rowValues2, listText2)
            .iDelRptId = 1
            .NumDels = 1
            .Del = New BoundaryCalculator.PowerSpendType(.NumDels) {}
            .Del(1).Delta = .DeltaDesign
            .Del(1).FirstMoment = .Mean1Design
            .Del(1).SecondMoment = .Mean2Design
            .DelDesignFlag = 1
        End With
        lookData(0).Delta = lookData(0).DeltaDesign
        referenceMean = mean1
        decimalPlaces = ConstantTable2.ConstantKeyValue(5)
        lookData(0).NumStages = numLooks

        Select Case lookData(0).GSDesign
            Case 1
                BoundaryCalculator.qnz(boundaryScale, 1, 0, panelObjects(ConstantTable2.ConstantHashValue(1656)), panelObjects(ConstantTable2.ConstantHashValue(1658)), panelObjects(ConstantTable2.ConstantHashValue(1660)), panelObjects(ConstantTable2.ConstantHashValue(1662)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1666)), panelObjects(0), panelObjects(0), panelObjects(ConstantTable2.ConstantHashValue(1664)), lookData(0).AlternativeHypo, lookData(0).NumStages, lookData(0).BoundaryEfficacySpending, opt, errorMessage)
            Case 2
                BoundaryCalculator.qnz(boundaryScale, 1, 0, panelObjects(ConstantTable2.ConstantHashValue(1656)), panelObjects(ConstantTable2.ConstantHashValue(1658)), panelObjects(ConstantTable2.ConstantHashValue(1660)), panelObjects(ConstantTable2.ConstantHashValue(1662)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1666)), panelObjects(0), panelObjects(0), panelObjects(ConstantTable2.ConstantHashValue(1664)), lookData(0).AlternativeHypo, lookData(0).NumStages, lookData(0).BoundaryEfficacySpending, opt, errorMessage)
            Case 3
                BoundaryCalculator.qnz(boundaryScale, 1, 0, panelObjects(ConstantTable2.ConstantHashValue(1656)), panelObjects(ConstantTable2.ConstantHashValue(1658)), panelObjects(ConstantTable2.ConstantHashValue(1660)), panelObjects(ConstantTable2.ConstantHashValue(1662)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1666)), panelObjects(0), panelObjects(0), panelObjects(ConstantTable2.ConstantHashValue(1664)), lookData(0).AlternativeHypo, lookData(0).NumStages, lookData(0).BoundaryEfficacySpending, opt, errorMessage)
                BoundaryCalculator.qnz(boundaryScale, 1, 1, panelObjects(ConstantTable2.ConstantHashValue(1668)), panelObjects(ConstantTable2.ConstantHashValue(1669)), panelObjects(ConstantTable2.ConstantHashValue(1670)), panelObjects(ConstantTable2.ConstantHashValue(1671)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1673)), panelObjects(0), panelObjects(0), panelObjects(ConstantTable2.ConstantHashValue(1672)), lookData(0).AlternativeHypo, lookData(0).NumStages, lookData(0).BoundaryHarmSpending, opt, errorMessage)
            Case 4
                betaValue = NumericHelpers.GetNumberNormalized(panelObjects(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.qnz(boundaryScale, 1, 0, panelObjects(ConstantTable2.ConstantHashValue(1656)), panelObjects(ConstantTable2.ConstantHashValue(1658)), panelObjects(ConstantTable2.ConstantHashValue(1660)), panelObjects(ConstantTable2.ConstantHashValue(1662)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1666)), panelObjects(0), panelObjects(0), panelObjects(ConstantTable2.ConstantHashValue(1664)), lookData(0).AlternativeHypo, lookData(0).NumStages, lookData(0).BoundaryEfficacySpending, opt, errorMessage)
                BoundaryCalculator.qnz(boundaryScale, ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(2), panelObjects(ConstantTable2.ConstantHashValue(1676)), panelObjects(ConstantTable2.ConstantHashValue(1678)), panelObjects(ConstantTable2.ConstantHashValue(1679)), panelObjects(ConstantTable2.ConstantHashValue(1680)), betaValue, panelObjects(ConstantTable2.ConstantHashValue(1682)), panelObjects(ConstantTable2.ConstantHashValue(1683)), panelObjects(ConstantTable2.ConstantHashValue(1692)), panelObjects(ConstantTable2.ConstantHashValue(1681)), lookData(0).AlternativeHypo, lookData(0).NumStages, lookData(0).BoundaryFutilityEfficacySpending, opt, errorMessage)
            Case 5
                betaValue = NumericHelpers.GetNumberNormalized(panelObjects(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.qnz(boundaryScale, 1, 0, panelObjects(ConstantTable2.ConstantHashValue(1656)), panelObjects(ConstantTable2.ConstantHashValue(1658)), panelObjects(ConstantTable2.ConstantHashValue(1660)), panelObjects(ConstantTable2.ConstantHashValue(1662)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1666)), panelObjects(0), panelObjects(0), panelObjects(ConstantTable2.ConstantHashValue(1664)), lookData(0).AlternativeHypo, lookData(0).NumStages, lookData(0).BoundaryEfficacySpending, opt, errorMessage)
                BoundaryCalculator.qnz(boundaryScale, ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(2), panelObjects(ConstantTable2.ConstantHashValue(1676)), panelObjects(ConstantTable2.ConstantHashValue(1678)), panelObjects(ConstantTable2.ConstantHashValue(1679)), panelObjects(ConstantTable2.ConstantHashValue(1680)), betaValue, panelObjects(ConstantTable2.ConstantHashValue(1682)), panelObjects(ConstantTable2.ConstantHashValue(1683)), panelObjects(ConstantTable2.ConstantHashValue(1692)), panelObjects(ConstantTable2.ConstantHashValue(1681)), lookData(0).AlternativeHypo, lookData(0).NumStages, lookData(0).BoundaryFutilityEfficacySpending, opt, errorMessage)
            Case 6
                betaValue = NumericHelpers.GetNumberNormalized(panelObjects(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.qnz(boundaryScale, 1, 0, panelObjects(ConstantTable2.ConstantHashValue(1656)), panelObjects(ConstantTable2.ConstantHashValue(1658)), panelObjects(ConstantTable2.ConstantHashValue(1660)), panelObjects(ConstantTable2.ConstantHashValue(1662)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1666)), panelObjects(0), panelObjects(0), panelObjects(ConstantTable2.ConstantHashValue(1664)), lookData(0).AlternativeHypo, lookData(0).NumStages, lookData(0).BoundaryEfficacySpending, opt, errorMessage)
                BoundaryCalculator.qnz(boundaryScale, 1, 1, panelObjects(ConstantTable2.ConstantHashValue(1668)), panelObjects(ConstantTable2.ConstantHashValue(1669)), panelObjects(ConstantTable2.ConstantHashValue(1670)), panelObjects(ConstantTable2.ConstantHashValue(1671)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1673)), panelObjects(0), panelObjects(0), panelObjects(ConstantTable2.ConstantHashValue(1672)), lookData(0).AlternativeHypo, lookData(0).NumStages, lookData(0).BoundaryHarmSpending, opt, errorMessage)
                BoundaryCalculator.qnz(boundaryScale, ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(2), panelObjects(ConstantTable2.ConstantHashValue(1676)), panelObjects(ConstantTable2.ConstantHashValue(1678)), panelObjects(ConstantTable2.ConstantHashValue(1679)), panelObjects(ConstantTable2.ConstantHashValue(1680)), betaValue, panelObjects(ConstantTable2.ConstantHashValue(1682)), panelObjects(ConstantTable2.ConstantHashValue(1683)), panelObjects(ConstantTable2.ConstantHashValue(1692)), panelObjects(ConstantTable2.ConstantHashValue(1681)), lookData(0).AlternativeHypo, lookData(0).NumStages, lookData(0).BoundaryFutilityEfficacySpending, opt, errorMessage)
                BoundaryCalculator.qnz(boundaryScale, ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(12), panelObjects(ConstantTable2.ConstantHashValue(1685)), panelObjects(ConstantTable2.ConstantHashValue(1686)), panelObjects(ConstantTable2.ConstantHashValue(1687)), panelObjects(ConstantTable2.ConstantHashValue(1688)), betaValue, panelObjects(ConstantTable2.ConstantHashValue(1690)), panelObjects(ConstantTable2.ConstantHashValue(1691)), panelObjects(ConstantTable2.ConstantHashValue(1692)), panelObjects(ConstantTable2.ConstantHashValue(1689)), lookData(0).AlternativeHypo, lookData(0).NumStages, lookData(0).BoundaryFutilityHarmSpending, opt, errorMessage)
            Case 7
                betaValue = NumericHelpers.GetNumberNormalized(panelObjects(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.qnz(boundaryScale, 1, 0, panelObjects(ConstantTable2.ConstantHashValue(1656)), panelObjects(ConstantTable2.ConstantHashValue(1658)), panelObjects(ConstantTable2.ConstantHashValue(1660)), panelObjects(ConstantTable2.ConstantHashValue(1662)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1666)), panelObjects(0), panelObjects(0), panelObjects(ConstantTable2.ConstantHashValue(1681)), lookData(0).AlternativeHypo, lookData(0).NumStages, lookData(0).BoundaryEfficacySpending, opt, errorMessage)
                BoundaryCalculator.qnz(boundaryScale, ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(2), panelObjects(ConstantTable2.ConstantHashValue(1676)), panelObjects(ConstantTable2.ConstantHashValue(1678)), panelObjects(ConstantTable2.ConstantHashValue(1679)), panelObjects(ConstantTable2.ConstantHashValue(1680)), betaValue, panelObjects(ConstantTable2.ConstantHashValue(1682)), panelObjects(ConstantTable2.ConstantHashValue(1683)), panelObjects(ConstantTable2.ConstantHashValue(1692)), panelObjects(ConstantTable2.ConstantHashValue(1681)), lookData(0).AlternativeHypo, lookData(0).NumStages, lookData(0).BoundaryFutilityEfficacySpending, opt, errorMessage)
            Case 8
                betaValue = NumericHelpers.GetNumberNormalized(panelObjects(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.qnz(boundaryScale, 1, 0, panelObjects(ConstantTable2.ConstantHashValue(1656)), panelObjects(ConstantTable2.ConstantHashValue(1658)), panelObjects(ConstantTable2.ConstantHashValue(1660)), panelObjects(ConstantTable2.ConstantHashValue(1662)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1666)), panelObjects(0), panelObjects(0), panelObjects(ConstantTable2.ConstantHashValue(1681)), lookData(0).AlternativeHypo, lookData(0).NumStages, lookData(0).BoundaryEfficacySpending, opt, errorMessage)
                BoundaryCalculator.qnz(boundaryScale, ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(2), panelObjects(ConstantTable2.ConstantHashValue(1676)), panelObjects(ConstantTable2.ConstantHashValue(1678)), panelObjects(ConstantTable2.ConstantHashValue(1679)), panelObjects(ConstantTable2.ConstantHashValue(1680)), betaValue, panelObjects(ConstantTable2.ConstantHashValue(1682)), panelObjects(ConstantTable2.ConstantHashValue(1683)), panelObjects(ConstantTable2.ConstantHashValue(1692)), panelObjects(ConstantTable2.ConstantHashValue(1681)), lookData(0).AlternativeHypo, lookData(0).NumStages, lookData(0).BoundaryFutilityEfficacySpending, opt, errorMessage)
            Case 9
                betaValue = NumericHelpers.GetNumberNormalized(panelObjects(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.qnz(boundaryScale, 1, 0, panelObjects(ConstantTable2.ConstantHashValue(1656)), panelObjects(ConstantTable2.ConstantHashValue(1658)), panelObjects(ConstantTable2.ConstantHashValue(1660)), panelObjects(ConstantTable2.ConstantHashValue(1662)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1666)), panelObjects(0), panelObjects(0), panelObjects(ConstantTable2.ConstantHashValue(1681)), lookData(0).AlternativeHypo, lookData(0).NumStages, lookData(0).BoundaryEfficacySpending, opt, errorMessage)
                BoundaryCalculator.qnz(boundaryScale, 1, 1, panelObjects(ConstantTable2.ConstantHashValue(1668)), panelObjects(ConstantTable2.ConstantHashValue(1669)), panelObjects(ConstantTable2.ConstantHashValue(1670)), panelObjects(ConstantTable2.ConstantHashValue(1671)), alpha, panelObjects(ConstantTable2.ConstantHashValue(1673)), panelObjects(0), panelObjects(0), panelObjects(ConstantTable2.ConstantHashValue(1689)), lookData(0).AlternativeHypo, lookData(0).NumStages, lookData(0).BoundaryHarmSpending, opt, errorMessage)
                BoundaryCalculator.qnz(boundaryScale, ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(2), panelObjects(ConstantTable2.ConstantHashValue(1676)), panelObjects(ConstantTable2.ConstantHashValue(1678)), panelObjects(ConstantTable2.ConstantHashValue(1679)), panelObjects(ConstantTable2.ConstantHashValue(1680)), betaValue, panelObjects(ConstantTable2.ConstantHashValue(1682)), panelObjects(ConstantTable2.ConstantHashValue(1683)), panelObjects(ConstantTable2.ConstantHashValue(1692)), panelObjects(ConstantTable2.ConstantHashValue(1681)), lookData(0).AlternativeHypo, lookData(0).NumStages, lookData(0).BoundaryFutilityEfficacySpending, opt, errorMessage)
                BoundaryCalculator.qnz(boundaryScale, ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(12), panelObjects(ConstantTable2.ConstantHashValue(1685)), panelObjects(ConstantTable2.ConstantHashValue(1686)), panelObjects(ConstantTable2.ConstantHashValue(1687)), panelObjects(ConstantTable2.ConstantHashValue(1688)), betaValue, panelObjects(ConstantTable2.ConstantHashValue(1690)), panelObjects(ConstantTable2.ConstantHashValue(1691)), panelObjects(ConstantTable2.ConstantHashValue(1692)), panelObjects(ConstantTable2.ConstantHashValue(1689)), lookData(0).AlternativeHypo, lookData(0).NumStages, lookData(0).BoundaryFutilityHarmSpending, opt, errorMessage)
        End Select
        If errorMessage > "" Then
            Exit Sub
        End If

        lookData(0).BoundaryEfficacySpending.FuncID = CInt(panelObjects(ConstantTable2.ConstantHashValue(1656)).ValueArray(0))
        lookData(0).BoundaryEfficacySpending.FuncParm = ConstantTable2.ConstantKeyValue(5)
        Select Case lookData(0).BoundaryEfficacySpending.FuncID
            Case 0
                lookData(0).BoundaryEfficacySpending.FuncParm = NumericHelpers.GetNumberNormalized(panelObjects(ConstantTable2.ConstantHashValue(1658)).ValueArray(0))
            Case ConstantTable2.ConstantHashValue(8)
                lookData(0).BoundaryEfficacySpending.FuncParm = NumericHelpers.GetNumberNormalized(panelObjects(ConstantTable2.ConstantHashValue(1660)).ValueArray(0))
        End Select
        Select Case lookData(0).BoundaryEfficacySpending.FuncID
            Case 3
                lookData(0).BoundaryEfficacySpending.Name = StringTable.GetString(1081870)
            Case 4
                lookData(0).BoundaryEfficacySpending.Name = StringTable.GetString(1082086)
            Case 5
                lookData(0).BoundaryEfficacySpending.Name = StringTable.GetString(1082173)
            Case 6
                lookData(0).BoundaryEfficacySpending.Name = StringTable.GetString(1082148) & lookData(0).BoundaryEfficacySpending.FuncParm.ToString() & StringTable.GetString(1082120)
            Case 0
                lookData(0).BoundaryEfficacySpending.Name = StringTable.GetString(1082276) & lookData(0).BoundaryEfficacySpending.FuncParm.ToString() & StringTable.GetString(1082120)
            Case 1
                lookData(0).BoundaryEfficacySpending.Name = StringTable.GetString(1082244)
            Case 2
                lookData(0).BoundaryEfficacySpending.Name = StringTable.GetString(1082347)
            Case 7
        End Select
        lookData(0).InitialK = CInt(NumericHelpers.GetNumberNormalized(panelObjects(ConstantTable2.ConstantHashValue(1989)).ValueArray(0)))

        testAlpha = alpha
        testBeta = NumericHelpers.GetNumberNormalized(panelObjects(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
        lookData(0).TestAlpha = testAlpha
        lookData(0).TestAlphaHold = testAlpha
        lookData(0).TestBeta = testBeta
        lookData(0).TestBetaHold = testBeta
        lookData(0).Sig1K = New Double(numLooks) {}
        lookData(0).Sig2K = New Double(numLooks) {}
        lookData(0).Sig1Stg = New Double(numLooks) {}
        lookData(0).Sig2Stg = New Double(numLooks) {}
        lookData(0).Sig1KIn = New String(numLooks) {}
        lookData(0).Sig2KIn = New String(numLooks) {}
        lookData(0).Sig1StgIn = New String(numLooks) {}
        lookData(0).Sig2StgIn = New String(numLooks) {}
        lookData(0).Sample1Size = New Double(numLooks) {}
        lookData(0).Sample2Size = New Double(numLooks) {}
        lookData(0).N1In = New Double(numLooks) {}
        lookData(0).N2In = New Double(numLooks) {}
        lookData(0).Sample1Size(0) = n1
        lookData(0).Sample2Size(0) = n2
        lookData(0).Sample1Size(numLooks) = lookData(0).Sample1Size(0)
        lookData(0).Sample2Size(numLooks) = lookData(0).Sample2Size(0)
        meanData.AllocateArrays()
        lookData(0).Sig1K(0) = sigma1
        lookData(0).Sig2K(0) = sigma2
        meanData.Sigma1(0) = sigma1
        meanData.Sigma2(0) = sigma2
        lookData(0).InfoVal = New Double(numLooks) {}
        lookData(0).TimeVal = New Double(numLooks) {}
        lookData(0).InfoPropsAct = New Double(numLooks) {}
        lookData(0).InfoPropsActTime = New Double(numLooks) {}
        lookTimes = New Double(numLooks) {}
        infoSpacing = panelObjects(ConstantTable2.ConstantHashValue(1639)).ValueArray(0)
        If infoSpacing = 0 Then
            For stage = 1 To numLooks - 1
                lookData(0).InfoPropsActTime(stage) = stage / numLooks
            Next
            lookData(0).InfoPropsActTime(numLooks) = ConstantTable2.ConstantKeyValue(0)
        ElseIf infoSpacing = 1 Then
            errorCode = 0
            BoundaryCalculator.NormalizeValues(numLooks, Trim(CStr(panelObjects(ConstantTable2.ConstantHashValue(1641)).ValueArray(0))), lookData(0).InfoPropsActTime, errorCode)
            If errorCode = 1 Then
                errorMessage = StringTable.GetString(1088560)
                Exit Sub
            End If
            If errorCode = ConstantTable2.ConstantHashValue(2) Then
                errorMessage = StringTable.GetString(1088622)
                Exit Sub
            End If
            If errorCode = ConstantTable2.ConstantHashValue(12) Then
                errorMessage = StringTable.GetString(1088724)
                Exit Sub
            End If
        End If
        For stage = 1 To numLooks
            lookTimes(stage) = lookData(0).InfoPropsActTime(stage) * totalTime
        Next
        numStages = lookData(0).NumStages
        firstLook = 0
        lastLook = firstLook
        SetInformationLevels(lookData(0), infoType, dropout1, dropout2, accrualTime, totalTime, accrualFlag, accrualPercent, accrualShape)
        For stage = 1 To lookData(0).NumStages
            CopyDesignSettings(lookData(0), lookData(stage))
        Next
        For look = 0 To lastLook
            With lookData(look)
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

        Select Case lookData(0).GSDesign
            Case 1
                Dim effLooks(numStages + 1) As BoundaryCalculator.LookType
                CopyLooks(numStages + 1, ConstantTable2.ConstantKeyValue(0), lookData, effLooks)
                BoundaryCalculator.BuildStageBoundaries(effLooks, panel)
                CopyLooks(numStages + 1, ConstantTable2.ConstantKeyValue(0), effLooks, lookData)
                For look = 0 To lastLook
                    For stage = 1 To lookData(look).NumStages
                        With lookData(look)
                            .BoundaryEfficacySpending.LowBoundZ(stage) = .Del(1).EffectiveBoundLow(stage)
                            .BoundaryEfficacySpending.HighBoundZ(stage) = .Del(1).EffectiveBoundUp(stage)
                            .BoundaryEfficacySpending.NominalLevel(stage) = .Del(1).AlphaNom(stage)
                        End With
                    Next
                Next
            Case 2
                Dim effLooks(numStages + 1) As BoundaryCalculator.LookType
                CopyLooks(numStages + 1, ConstantTable2.ConstantKeyValue(0), lookData, effLooks)
                BoundaryCalculator.BuildStageBoundaries(effLooks, panel)
                CopyLooks(numStages + 1, ConstantTable2.ConstantKeyValue(0), effLooks, lookData)
                For look = 0 To lastLook
                    For stage = 0 To lookData(look).NumStages
                        With lookData(look)
                            .BoundaryEfficacySpending.LowBoundZ(stage) = .Del(1).EffectiveBoundLow(stage)
                            .BoundaryHarmSpending.LowBoundZ(stage) = .Del(1).EffectiveBoundLow(stage)
                            .BoundaryEfficacySpending.HighBoundZ(stage) = .Del(1).EffectiveBoundUp(stage)
                            .BoundaryEfficacySpending.NominalLevel(stage) = .Del(1).AlphaNom(stage) / ConstantTable2.ConstantKeyValue(8)
                            BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, .BoundaryEfficacySpending, .BoundaryEfficacySpending)
                        End With
                    Next
                Next
            Case 3
                Dim effLooks(numStages + 1) As BoundaryCalculator.LookType
                Dim harmLooks(numStages + 1) As BoundaryCalculator.LookType
                CopyEfficacyLooks(numStages + 1, ConstantTable2.ConstantKeyValue(8), lookData, effLooks)
                CopyHarmLooks(numStages + 1, ConstantTable2.ConstantKeyValue(8), lookData, harmLooks)
                BoundaryCalculator.BuildStageBoundaries(effLooks, panel)
                BoundaryCalculator.BuildStageBoundaries(harmLooks, panel)
                For index = 0 To numStages + 1
                    lookData(index) = CType(effLooks(index).Clone(), BoundaryCalculator.LookType)
                    lookData(index).AlternativeHypo = lookData(index).AlternativeHypoHold
                    lookData(index).TestAlpha = lookData(index).TestAlphaHold
                    lookData(index).TestBeta = lookData(index).TestBetaHold
                    lookData(index).Sides = ConstantTable2.ConstantKeyValue(8)
                Next
                For look = 0 To lastLook
                    For stage = 1 To lookData(look).NumStages
                        With lookData(look)
                            direction = .BoundaryEfficacySpending.TestDirection
                            Select Case direction
                                Case 0
                                    If boundaryScale = 0 Then
                                        .BoundaryEfficacySpending.LowBoundZ(stage) = -effLooks(look).Del(1).EffectiveBoundUp(stage)
                                    Else
                                        .BoundaryEfficacySpending.LowBoundZ(stage) = effLooks(look).Del(1).EffectiveBoundUp(stage)
                                    End If
                                    .BoundaryHarmSpending.HighBoundZ(stage) = harmLooks(look).Del(1).EffectiveBoundUp(stage)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, effLooks(look).BoundaryEfficacySpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, harmLooks(look).BoundaryEfficacySpending, .BoundaryHarmSpending)
                                    BoundaryCalculator.SumSpending(stage, .BoundaryHarmSpending, .BoundaryEfficacySpending, .BoundaryEfficacySpending)
                                Case 1
                                    .BoundaryEfficacySpending.HighBoundZ(stage) = effLooks(look).Del(1).EffectiveBoundUp(stage)
                                    If boundaryScale = 0 Then
                                        .BoundaryHarmSpending.LowBoundZ(stage) = -harmLooks(look).Del(1).EffectiveBoundUp(stage)
                                    Else
                                        .BoundaryHarmSpending.LowBoundZ(stage) = harmLooks(look).Del(1).EffectiveBoundUp(stage)
                                    End If
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, effLooks(look).BoundaryEfficacySpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, harmLooks(look).BoundaryEfficacySpending, .BoundaryHarmSpending)
                                    BoundaryCalculator.SumSpending(stage, .BoundaryEfficacySpending, .BoundaryHarmSpending, .BoundaryEfficacySpending)
                            End Select
                            .BoundaryEfficacySpending.NominalLevel(stage) = effLooks(look).Del(1).AlphaNom(stage)
                            .BoundaryHarmSpending.NominalLevel(stage) = harmLooks(look).Del(1).AlphaNom(stage)
                        End With
                    Next
                Next
            Case 4
                Dim effLooks(numStages + 1) As BoundaryCalculator.LookType
                Dim futLooks(numStages + 1) As BoundaryCalculator.LookType
                CopyEfficacyLooks(numStages + 1, ConstantTable2.ConstantKeyValue(0), lookData, effLooks)
                CopyFutilityEfficacyLooks(numStages + 1, ConstantTable2.ConstantKeyValue(0), lookData, futLooks)
                overlapCounts = New Integer(lookData(0).NumStages) {}
                For stageIndex = 0 To lookData(0).NumStages
                    overlapCounts(stageIndex) = 0
                Next
                BoundaryCalculator.ComputeSpendingTables(1, effLooks, futLooks, overlapCounts, panel)
                For index = 0 To numStages + 1
                    lookData(index) = CType(effLooks(index).Clone(), BoundaryCalculator.LookType)
                    lookData(index).AlternativeHypo = lookData(index).AlternativeHypoHold
                    lookData(index).TestAlpha = lookData(index).TestAlphaHold
                    lookData(index).TestBeta = lookData(index).TestBetaHold
                    lookData(index).Sides = ConstantTable2.ConstantKeyValue(0)
                Next
                For look = 0 To lastLook
                    For stage = 1 To lookData(look).NumStages
                        With lookData(look)
                            direction = .BoundaryEfficacySpending.TestDirection
                            Select Case direction
                                Case 0
                                    .BoundaryEfficacySpending.LowBoundZ(stage) = -effLooks(look).Del(1).EffectiveBoundUp(stage)
                                    .BoundaryFutilityEfficacySpending.HighBoundZ(stage) = -effLooks(look).Del(1).EffectiveBoundLow(stage)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, effLooks(look).BoundaryEfficacySpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futLooks(look).BoundaryEfficacySpending, .BoundaryFutilityEfficacySpending)
                                    .BoundaryEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(.BoundaryEfficacySpending.LowBoundZ(stage))
                                    .BoundaryFutilityEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(.BoundaryFutilityEfficacySpending.HighBoundZ(stage))
                                Case 1
                                    .BoundaryEfficacySpending.HighBoundZ(stage) = effLooks(look).Del(1).EffectiveBoundUp(stage)
                                    .BoundaryFutilityEfficacySpending.LowBoundZ(stage) = effLooks(look).Del(1).EffectiveBoundLow(stage)
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, effLooks(look).BoundaryEfficacySpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futLooks(look).BoundaryEfficacySpending, .BoundaryFutilityEfficacySpending)
                                    .BoundaryEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(.BoundaryEfficacySpending.HighBoundZ(stage))
                                    .BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(.BoundaryFutilityEfficacySpending.LowBoundZ(stage))
                            End Select
                        End With
                    Next
                Next
            Case 5
                Dim effLooks(numStages + 1) As BoundaryCalculator.LookType
                Dim futLooks(numStages + 1) As BoundaryCalculator.LookType
                CopyEfficacyLooks(numStages + 1, ConstantTable2.ConstantKeyValue(8), lookData, effLooks)
                CopyFutilityEfficacyLooks(numStages + 1, ConstantTable2.ConstantKeyValue(8), lookData, futLooks)
                overlapCounts = New Integer(lookData(0).NumStages) {}
                For stageIndex = 0 To lookData(0).NumStages
                    overlapCounts(stageIndex) = 0
                Next
                If futLooks(0).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    BoundaryCalculator.ComputeSpendingTables(1, effLooks, futLooks, overlapCounts, panel)
                    For look = 0 To lastLook
                        For stageIndex = 1 To lookData(0).NumStages - 1
                            If Not (effLooks(look).Del(1).EffectiveBoundLow(stageIndex) < ConstantTable2.ConstantKeyValue(5)) Then
                                Exit For
                            End If
                            overlapCounts(look) += 1
                            BoundaryCalculator.ComputeSpendingTables(1, effLooks, futLooks, overlapCounts, panel)
                        Next
                    Next
                Else
                    BoundaryCalculator.ComputeSpendingTables(1, effLooks, futLooks, overlapCounts, panel)
                End If
                For index = 0 To numStages + 1
                    lookData(index) = CType(effLooks(index).Clone(), BoundaryCalculator.LookType)
                    lookData(index).AlternativeHypo = lookData(index).AlternativeHypoHold
                    lookData(index).TestAlpha = lookData(index).TestAlphaHold
                    lookData(index).TestBeta = lookData(index).TestBetaHold
                    lookData(index).Sides = ConstantTable2.ConstantKeyValue(8)
                Next
                For look = 0 To lastLook
                    For stage = 1 To lookData(look).NumStages
                        With lookData(look)
                            .BoundaryEfficacySpending.HighBoundZ(stage) = effLooks(look).Del(1).EffectiveBoundUp(stage)
                            .BoundaryFutilityEfficacySpending.LowBoundZ(stage) = effLooks(look).Del(1).EffectiveBoundLow(stage)
                            .BoundaryHarmSpending.LowBoundZ(stage) = -effLooks(look).Del(1).EffectiveBoundUp(stage)
                            .BoundaryFutilityHarmSpending.HighBoundZ(stage) = -effLooks(look).Del(1).EffectiveBoundLow(stage)
                            BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, effLooks(look).BoundaryEfficacySpending, .BoundaryEfficacySpending)
                            BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, futLooks(look).BoundaryEfficacySpending, .BoundaryFutilityEfficacySpending)
                            .BoundaryEfficacySpending.NominalLevel(stage) = effLooks(look).Del(1).AlphaNom(stage)
                            .BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(effLooks(look).Del(1).EffectiveBoundLow(stage))
                        End With
                    Next
                Next
            Case 6
                Dim effLooks(numStages + 1) As BoundaryCalculator.LookType
                Dim futLooks(numStages + 1) As BoundaryCalculator.LookType
                Dim harmLooks(numStages + 1) As BoundaryCalculator.LookType
                Dim futHarmLooks(numStages + 1) As BoundaryCalculator.LookType
                CopyEfficacyLooks(numStages + 1, ConstantTable2.ConstantKeyValue(8), lookData, effLooks)
                CopyFutilityEfficacyLooks(numStages + 1, ConstantTable2.ConstantKeyValue(8), lookData, futLooks)
                CopyHarmLooks(numStages + 1, ConstantTable2.ConstantKeyValue(8), lookData, harmLooks)
                CopyFutilityHarmLooks(numStages + 1, ConstantTable2.ConstantKeyValue(8), lookData, futHarmLooks)
                overlapCounts = New Integer(lookData(0).NumStages) {}
                For stageIndex = 0 To lookData(0).NumStages
                    overlapCounts(stageIndex) = 0
                Next
                If futLooks(0).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    BoundaryCalculator.ComputeSpendingTables(1, effLooks, futLooks, overlapCounts, panel)
                    BoundaryCalculator.ComputeSpendingTables(ConstantTable2.ConstantHashValue(2), harmLooks, futHarmLooks, overlapCounts, panel)
                    For look = 0 To lastLook
                        For stageIndex = 1 To lookData(0).NumStages - 1
                            direction = lookData(look).BoundaryEfficacySpending.TestDirection
                            Select Case direction
                                Case 0
                                    If Math.Abs(effLooks(look).Del(1).EffectiveBoundLow(stageIndex)) <> infiniteBound And Math.Abs(harmLooks(look).Del(1).EffectiveBoundLow(stageIndex)) <> infiniteBound And -effLooks(look).Del(1).EffectiveBoundLow(stageIndex) > harmLooks(look).Del(1).EffectiveBoundLow(stageIndex) Then
                                        overlapCounts(look) += 1
                                        BoundaryCalculator.ComputeSpendingTables(1, effLooks, futLooks, overlapCounts, panel)
                                        BoundaryCalculator.ComputeSpendingTables(ConstantTable2.ConstantHashValue(2), harmLooks, futHarmLooks, overlapCounts, panel)
                                    Else
                                        Exit For
                                    End If
                                Case 1
                                    If Math.Abs(effLooks(look).Del(1).EffectiveBoundLow(stageIndex)) <> infiniteBound And Math.Abs(harmLooks(look).Del(1).EffectiveBoundLow(stageIndex)) <> infiniteBound And effLooks(look).Del(1).EffectiveBoundLow(stageIndex) < -harmLooks(look).Del(1).EffectiveBoundLow(stageIndex) Then
                                        overlapCounts(look) += 1
                                        BoundaryCalculator.ComputeSpendingTables(1, effLooks, futLooks, overlapCounts, panel)
                                        BoundaryCalculator.ComputeSpendingTables(ConstantTable2.ConstantHashValue(2), harmLooks, futHarmLooks, overlapCounts, panel)
                                    Else
                                        Exit For
                                    End If
                            End Select
                        Next
                    Next
                Else
                    BoundaryCalculator.ComputeSpendingTables(1, effLooks, futLooks, overlapCounts, panel)
                    BoundaryCalculator.ComputeSpendingTables(ConstantTable2.ConstantHashValue(2), harmLooks, futHarmLooks, overlapCounts, panel)
                End If
                For index = 0 To numStages + 1
                    lookData(index) = CType(effLooks(index).Clone(), BoundaryCalculator.LookType)
                    lookData(index).AlternativeHypo = lookData(index).AlternativeHypoHold
                    lookData(index).TestAlpha = lookData(index).TestAlphaHold
                    lookData(index).TestBeta = lookData(index).TestBetaHold
                    lookData(index).Sides = ConstantTable2.ConstantKeyValue(0)
                Next
                For look = 0 To lastLook
                    For stage = 1 To lookData(look).NumStages
                        With lookData(look)
                            direction = .BoundaryEfficacySpending.TestDirection
                            Select Case direction
                                Case 0
                                    .BoundaryEfficacySpending.LowBoundZ(stage) = -effLooks(look).Del(1).EffectiveBoundUp(stage)
                                    .BoundaryFutilityEfficacySpending.HighBoundZ(stage) = -effLooks(look).Del(1).EffectiveBoundLow(stage)
                                    .BoundaryHarmSpending.HighBoundZ(stage) = harmLooks(look).Del(1).EffectiveBoundUp(stage)
                                    .BoundaryFutilityHarmSpending.LowBoundZ(stage) = harmLooks(look).Del(1).EffectiveBoundLow(stage)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, effLooks(look).BoundaryEfficacySpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futLooks(look).BoundaryEfficacySpending, .BoundaryFutilityEfficacySpending)
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, harmLooks(look).BoundaryEfficacySpending, .BoundaryHarmSpending)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futHarmLooks(look).BoundaryEfficacySpending, .BoundaryFutilityHarmSpending)
                                    BoundaryCalculator.SumSpending(stage, .BoundaryHarmSpending, .BoundaryEfficacySpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.SumSpending(stage, .BoundaryFutilityEfficacySpending, .BoundaryFutilityHarmSpending, .BoundaryFutilityEfficacySpending)
                                    .BoundaryEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(.BoundaryEfficacySpending.LowBoundZ(stage))
                                    .BoundaryFutilityEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(.BoundaryFutilityEfficacySpending.HighBoundZ(stage))
                                    .BoundaryHarmSpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(.BoundaryHarmSpending.HighBoundZ(stage))
                                    .BoundaryFutilityHarmSpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(.BoundaryFutilityHarmSpending.LowBoundZ(stage))
                                Case 1
                                    .BoundaryEfficacySpending.HighBoundZ(stage) = effLooks(look).Del(1).EffectiveBoundUp(stage)
                                    .BoundaryFutilityEfficacySpending.LowBoundZ(stage) = effLooks(look).Del(1).EffectiveBoundLow(stage)
                                    .BoundaryHarmSpending.LowBoundZ(stage) = -harmLooks(look).Del(1).EffectiveBoundUp(stage)
                                    .BoundaryFutilityHarmSpending.HighBoundZ(stage) = -harmLooks(look).Del(1).EffectiveBoundLow(stage)
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, effLooks(look).BoundaryEfficacySpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futLooks(look).BoundaryEfficacySpending, .BoundaryFutilityEfficacySpending)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, harmLooks(look).BoundaryEfficacySpending, .BoundaryHarmSpending)
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futHarmLooks(look).BoundaryEfficacySpending, .BoundaryFutilityHarmSpending)
                                    BoundaryCalculator.SumSpending(stage, .BoundaryEfficacySpending, .BoundaryHarmSpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.SumSpending(stage, .BoundaryFutilityHarmSpending, .BoundaryFutilityEfficacySpending, .BoundaryFutilityEfficacySpending)
                                    .BoundaryEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(.BoundaryEfficacySpending.HighBoundZ(stage))
                                    .BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(.BoundaryFutilityEfficacySpending.LowBoundZ(stage))
                                    .BoundaryHarmSpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(.BoundaryHarmSpending.LowBoundZ(stage))
                                    .BoundaryFutilityHarmSpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(.BoundaryFutilityHarmSpending.HighBoundZ(stage))
                            End Select
                        End With
                    Next
                Next
            Case 7
                Dim effLooks(numStages + 1) As BoundaryCalculator.LookType
                Dim futLooks(numStages + 1) As BoundaryCalculator.LookType
                CopyEfficacyLooks(numStages + 1, ConstantTable2.ConstantKeyValue(0), lookData, effLooks)
                CopyFutilityEfficacyLooks(numStages + 1, ConstantTable2.ConstantKeyValue(0), lookData, futLooks)
                overlapCounts = New Integer(lookData(0).NumStages) {}
                For stageIndex = 0 To lookData(0).NumStages
                    overlapCounts(stageIndex) = 0
                Next
                BoundaryCalculator.ComputeLookBoundaries(1, effLooks, futLooks, overlapCounts, panel)
                For index = 0 To numStages + 1
                    lookData(index) = CType(effLooks(index).Clone(), BoundaryCalculator.LookType)
                    lookData(index).AlternativeHypo = lookData(index).AlternativeHypoHold
                    lookData(index).TestAlpha = lookData(index).TestAlphaHold
                    lookData(index).TestBeta = lookData(index).TestBetaHold
                    lookData(index).Sides = ConstantTable2.ConstantKeyValue(0)
                Next
                For look = 0 To lastLook
                    For stage = 1 To lookData(look).NumStages
                        With lookData(look)
                            direction = .BoundaryEfficacySpending.TestDirection
                            Select Case direction
                                Case 0
                                    .BoundaryEfficacySpending.LowBoundZ(stage) = -effLooks(look).Del(1).EffectiveBoundUp(stage)
                                    .BoundaryFutilityEfficacySpending.HighBoundZ(stage) = -effLooks(look).Del(1).EffectiveBoundLow(stage)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, effLooks(look).BoundaryEfficacySpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futLooks(look).BoundaryEfficacySpending, .BoundaryFutilityEfficacySpending)
                                    .BoundaryEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(.BoundaryEfficacySpending.LowBoundZ(stage))
                                    .BoundaryFutilityEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(.BoundaryFutilityEfficacySpending.HighBoundZ(stage))
                                Case 1
                                    .BoundaryEfficacySpending.HighBoundZ(stage) = effLooks(look).Del(1).EffectiveBoundUp(stage)
                                    .BoundaryFutilityEfficacySpending.LowBoundZ(stage) = effLooks(look).Del(1).EffectiveBoundLow(stage)
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, effLooks(look).BoundaryEfficacySpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futLooks(look).BoundaryEfficacySpending, .BoundaryFutilityEfficacySpending)
                                    .BoundaryEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(.BoundaryEfficacySpending.HighBoundZ(stage))
                                    .BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(.BoundaryFutilityEfficacySpending.LowBoundZ(stage))
                            End Select
                        End With
                    Next
                Next
            Case 8
                Dim effLooks(numStages + 1) As BoundaryCalculator.LookType
                Dim futLooks(numStages + 1) As BoundaryCalculator.LookType
                CopyEfficacyLooks(numStages + 1, ConstantTable2.ConstantKeyValue(8), lookData, effLooks)
                CopyFutilityEfficacyLooks(numStages + 1, ConstantTable2.ConstantKeyValue(8), lookData, futLooks)
                overlapCounts = New Integer(lookData(0).NumStages) {}
                For stageIndex = 0 To lookData(0).NumStages
                    overlapCounts(stageIndex) = 0
                Next
                If futLooks(0).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    BoundaryCalculator.ComputeLookBoundaries(1, effLooks, futLooks, overlapCounts, panel)
                    For look = 0 To lastLook
                        For stageIndex = 1 To lookData(0).NumStages - 1
                            If Not (effLooks(look).Del(1).EffectiveBoundLow(stageIndex) < ConstantTable2.ConstantKeyValue(5)) Then
                                Exit For
                            End If
                            overlapCounts(look) += 1
                            BoundaryCalculator.ComputeLookBoundaries(1, effLooks, futLooks, overlapCounts, panel)
                        Next
                    Next
                Else
                    BoundaryCalculator.ComputeLookBoundaries(1, effLooks, futLooks, overlapCounts, panel)
                End If
                For index = 0 To numStages + 1
                    lookData(index) = CType(effLooks(index).Clone(), BoundaryCalculator.LookType)
                    lookData(index).AlternativeHypo = lookData(index).AlternativeHypoHold
                    lookData(index).TestAlpha = lookData(index).TestAlphaHold
                    lookData(index).TestBeta = lookData(index).TestBetaHold
                    lookData(index).Sides = ConstantTable2.ConstantKeyValue(8)
                Next
                For look = 0 To lastLook
                    For stage = 1 To lookData(look).NumStages
                        With lookData(look)
                            .BoundaryEfficacySpending.HighBoundZ(stage) = effLooks(look).Del(1).EffectiveBoundUp(stage)
                            .BoundaryFutilityEfficacySpending.LowBoundZ(stage) = effLooks(look).Del(1).EffectiveBoundLow(stage)
                            .BoundaryHarmSpending.LowBoundZ(stage) = -effLooks(look).Del(1).EffectiveBoundUp(stage)
                            .BoundaryFutilityHarmSpending.HighBoundZ(stage) = -effLooks(look).Del(1).EffectiveBoundLow(stage)
                            BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, effLooks(look).BoundaryEfficacySpending, .BoundaryEfficacySpending)
                            BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, futLooks(look).BoundaryEfficacySpending, .BoundaryFutilityEfficacySpending)
                            .BoundaryEfficacySpending.NominalLevel(stage) = effLooks(look).Del(1).AlphaNom(stage)
                            .BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(effLooks(look).Del(1).EffectiveBoundLow(stage))
                        End With
                    Next
                Next
            Case 9
                Dim effLooks(numStages + 1) As BoundaryCalculator.LookType
                Dim futLooks(numStages + 1) As BoundaryCalculator.LookType
                Dim harmLooks(numStages + 1) As BoundaryCalculator.LookType
                Dim futHarmLooks(numStages + 1) As BoundaryCalculator.LookType
                CopyEfficacyLooks(numStages + 1, ConstantTable2.ConstantKeyValue(8), lookData, effLooks)
                CopyFutilityEfficacyLooks(numStages + 1, ConstantTable2.ConstantKeyValue(8), lookData, futLooks)
                CopyHarmLooks(numStages + 1, ConstantTable2.ConstantKeyValue(8), lookData, harmLooks)
                CopyFutilityHarmLooks(numStages + 1, ConstantTable2.ConstantKeyValue(8), lookData, futHarmLooks)
                overlapCounts = New Integer(lookData(0).NumStages) {}
                For stageIndex = 0 To lookData(0).NumStages
                    overlapCounts(stageIndex) = 0
                Next
                If futLooks(0).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    BoundaryCalculator.ComputeLookBoundaries(1, effLooks, futLooks, overlapCounts, panel)
                    BoundaryCalculator.ComputeLookBoundaries(ConstantTable2.ConstantHashValue(2), harmLooks, futHarmLooks, overlapCounts, panel)
                    For look = 0 To lastLook
                        For stageIndex = 1 To lookData(0).NumStages - 1
                            direction = lookData(look).BoundaryEfficacySpending.TestDirection
                            Select Case direction
                                Case 0
                                    If Math.Abs(effLooks(look).Del(1).EffectiveBoundLow(stageIndex)) <> infiniteBound And Math.Abs(harmLooks(look).Del(1).EffectiveBoundLow(stageIndex)) <> infiniteBound And -effLooks(look).Del(1).EffectiveBoundLow(stageIndex) > harmLooks(look).Del(1).EffectiveBoundLow(stageIndex) Then
                                        overlapCounts(look) += 1
                                        BoundaryCalculator.ComputeLookBoundaries(1, effLooks, futLooks, overlapCounts, panel)
                                        BoundaryCalculator.ComputeLookBoundaries(ConstantTable2.ConstantHashValue(2), harmLooks, futHarmLooks, overlapCounts, panel)
                                    Else
                                        Exit For
                                    End If
                                Case 1
                                    If Math.Abs(effLooks(look).Del(1).EffectiveBoundLow(stageIndex)) <> infiniteBound And Math.Abs(harmLooks(look).Del(1).EffectiveBoundLow(stageIndex)) <> infiniteBound And effLooks(look).Del(1).EffectiveBoundLow(stageIndex) < -harmLooks(look).Del(1).EffectiveBoundLow(stageIndex) Then
                                        overlapCounts(look) += 1
                                        BoundaryCalculator.ComputeLookBoundaries(1, effLooks, futLooks, overlapCounts, panel)
                                        BoundaryCalculator.ComputeLookBoundaries(ConstantTable2.ConstantHashValue(2), harmLooks, futHarmLooks, overlapCounts, panel)
                                    Else
                                        Exit For
                                    End If
                            End Select
                        Next
                    Next
                Else
                    BoundaryCalculator.ComputeLookBoundaries(1, effLooks, futLooks, overlapCounts, panel)
                    BoundaryCalculator.ComputeLookBoundaries(ConstantTable2.ConstantHashValue(2), harmLooks, futHarmLooks, overlapCounts, panel)
                End If
                For index = 0 To numStages + 1
                    lookData(index) = CType(effLooks(index).Clone(), BoundaryCalculator.LookType)
                    lookData(index).AlternativeHypo = lookData(index).AlternativeHypoHold
                    lookData(index).TestAlpha = lookData(index).TestAlphaHold
                    lookData(index).TestBeta = lookData(index).TestBetaHold
                    lookData(index).Sides = ConstantTable2.ConstantKeyValue(0)
                Next
                For look = 0 To lastLook
                    For stage = 1 To lookData(look).NumStages
                        With lookData(look)
                            direction = .BoundaryEfficacySpending.TestDirection
                            Select Case direction
                                Case 0
                                    .BoundaryEfficacySpending.LowBoundZ(stage) = -effLooks(look).Del(1).EffectiveBoundUp(stage)
                                    .BoundaryFutilityEfficacySpending.HighBoundZ(stage) = -effLooks(look).Del(1).EffectiveBoundLow(stage)
                                    .BoundaryHarmSpending.HighBoundZ(stage) = harmLooks(look).Del(1).EffectiveBoundUp(stage)
                                    .BoundaryFutilityHarmSpending.LowBoundZ(stage) = harmLooks(look).Del(1).EffectiveBoundLow(stage)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, effLooks(look).BoundaryEfficacySpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futLooks(look).BoundaryEfficacySpending, .BoundaryFutilityEfficacySpending)
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, harmLooks(look).BoundaryEfficacySpending, .BoundaryHarmSpending)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futHarmLooks(look).BoundaryEfficacySpending, .BoundaryFutilityHarmSpending)
                                    BoundaryCalculator.SumSpending(stage, .BoundaryHarmSpending, .BoundaryEfficacySpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.SumSpending(stage, .BoundaryFutilityEfficacySpending, .BoundaryFutilityHarmSpending, .BoundaryFutilityEfficacySpending)
                                    .BoundaryEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(.BoundaryEfficacySpending.LowBoundZ(stage))
                                    .BoundaryFutilityEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(.BoundaryFutilityEfficacySpending.HighBoundZ(stage))
                                    .BoundaryHarmSpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(.BoundaryHarmSpending.HighBoundZ(stage))
                                    .BoundaryFutilityHarmSpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(.BoundaryFutilityHarmSpending.LowBoundZ(stage))
                                Case 1
                                    .BoundaryEfficacySpending.HighBoundZ(stage) = effLooks(look).Del(1).EffectiveBoundUp(stage)
                                    .BoundaryFutilityEfficacySpending.LowBoundZ(stage) = effLooks(look).Del(1).EffectiveBoundLow(stage)
                                    .BoundaryHarmSpending.LowBoundZ(stage) = -harmLooks(look).Del(1).EffectiveBoundUp(stage)
                                    .BoundaryFutilityHarmSpending.HighBoundZ(stage) = -harmLooks(look).Del(1).EffectiveBoundLow(stage)
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, effLooks(look).BoundaryEfficacySpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futLooks(look).BoundaryEfficacySpending, .BoundaryFutilityEfficacySpending)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, harmLooks(look).BoundaryEfficacySpending, .BoundaryHarmSpending)
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futHarmLooks(look).BoundaryEfficacySpending, .BoundaryFutilityHarmSpending)
                                    BoundaryCalculator.SumSpending(stage, .BoundaryEfficacySpending, .BoundaryHarmSpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.SumSpending(stage, .BoundaryFutilityHarmSpending, .BoundaryFutilityEfficacySpending, .BoundaryFutilityEfficacySpending)
                                    .BoundaryEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(.BoundaryEfficacySpending.HighBoundZ(stage))
                                    .BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(.BoundaryFutilityEfficacySpending.LowBoundZ(stage))
                                    .BoundaryHarmSpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(.BoundaryHarmSpending.LowBoundZ(stage))
                                    .BoundaryFutilityHarmSpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(.BoundaryFutilityHarmSpending.HighBoundZ(stage))
                            End Select
                        End With
                    Next
                Next
        End Select

        outputFlag = 0
        If accrualFlag = 0 Then
            accrualGamma = SurvivalSolver.SolveRootValue(accrualTime, accrualPercent)
        Else
            accrualGamma = accrualShape
        End If
        look = 0
        kfm(1, look, numStages, lookData, outputFlag, valueA, valueB, bound1A, bound1B, msg, panel, meanData, accrualTime, accrualGamma, dropout1, dropout2, lookTimes, resultChoice, infiniteBound, reportOption, reportValue1, reportValue2, valueText5, valueText4, valueText3, valueText9, table1, stageFlags1, values1, values2, rulers, he)
        resultA1 = valueA
        resultB1 = valueB
        If resultChoice = 0 Then
            result1 = resultA1
        Else
            result1 = resultB1
        End If
        If solveType <> 0 AndAlso (checkType <> 1 OrElse Not (result1 > targetValue)) Then
            Exit Sub
        End If
        kfm(0, look, numStages, lookData, outputFlag, valueA, valueB, bound2A, bound2B, msg, panel, meanData, accrualTime, accrualGamma, dropout1, dropout2, lookTimes, resultChoice, infiniteBound, reportOption, reportValue1, reportValue2, valueText5, valueText4, valueText3, valueText9, table2, stageFlags2, values3, values4, rulers, he)
        resultA2 = valueA
        resultB2 = valueB
        If resultChoice = 0 Then
            result2 = resultA2
        Else
            result2 = resultB2
        End If
        look = lookData(0).NumStagesFinal
        kfe(baseValue, infoType, solveType, targetValue, n1, n2, result1, result2, look, outputFlag, lookData, testAlpha, boundaryScale, accrualTime, accrualFlag, accrualPercent, accrualGamma, totalTime, dropout1, dropout2, valueText1, valueText2, rulers, panelObjects, he)
        he.PageTitleSettings.Title = StringTable.GetString(1088865)
        look = 0
        If showSummary <> 0 Then
            kff(look, outputFlag, numStages, lookTimes, lookData, rulers, infiniteBound, valueText2, valueText3, valueText4, valueText5, valueText6, reportData, he)
        End If
        If panelObjects(ConstantTable2.ConstantHashValue(1740)).ValueArray(0) <> 0 Or panelObjects(ConstantTable2.ConstantHashValue(1760)).ValueArray(0) <> 0 Or panelObjects(ConstantTable2.ConstantHashValue(1721)).ValueArray(0) <> 0 Then
            plotFlags = New Integer(numStages) {}
            kfq(look, gsData, subjects, lookData, infiniteBound, panel, panelObjects, plotFlags)
        End If
        If gsData.NumPlots1 > 0 Then
            Dim plotRulers(ConstantTable2.ConstantHashValue(12) - 1) As PassStructures.RulerType
            ArgumentPacker.SetRulerLayoutExtended(plotRulers(1), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantKeyValue(11), ConstantTable2.ConstantKeyValue(50), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), 0, 0, 0, 0, 0, 0, 0)
            ArgumentPacker.SetRulerLayoutExtended(plotRulers(ConstantTable2.ConstantHashValue(2)), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantKeyValue(142), ConstantTable2.ConstantKeyValue(68), ConstantTable2.ConstantKeyValue(143), ConstantTable2.ConstantKeyValue(144), ConstantTable2.ConstantKeyValue(132), ConstantTable2.ConstantKeyValue(145), ConstantTable2.ConstantKeyValue(146), 0, 0, 0, 0, 0, 0, 0)
            he.PictureSizeFlag = ConstantTable2.ConstantHashValue(25)
            he.FirstSectionTitle = 1
            plotNames = New String(ConstantTable2.ConstantHashValue(76) - 1) {}
            ArgumentPacker.InsertSectionPlots(gsData.NumPlots1, StringTable.GetString(1088933), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(1358), 1, gsData.WmfName1, plotIndex, plotNames, plotRulers, sections, he)
        End If
        If showDetails <> 0 Then
            kfg(look, outputFlag, numStages, lookTimes, lookData, rulers, infiniteBound, valueText2, valueText3, valueText4, valueText5, valueText6, valueText7, valueText8, reportData, he)
        End If
        If showBoundaries <> 0 Then
            kfh(look, outputFlag, numStages, lookData, rulers, infiniteBound, valueText2, valueText6, valueText3, valueText4, valueText5, reportData, testAlpha, valueText1, valueText9, valueText10, he)
        End If
        If showBoundaryTables <> 0 Then
            OutputBoundaryTables(look, numStages, lookData, outputFlag, boundaryScale, testAlpha, valueText1, valueText2, valueText5, valueText8, valueText11, reportData, rulers, he)
        End If
        If showBoundaryCharts <> 0 Then
            OutputBoundaryCharts(look, numStages, lookData, outputFlag, boundaryScale, testBeta, valueText1, valueText2, valueText5, valueText8, valueText11, reportData, rulers, he)
        End If
        OutputPowerSummary(1, look, numStages, lookData, outputFlag, valueA, valueB, bound1A, bound1B, msg, randomSeed, useRandom, panel, meanData, resultChoice, infiniteBound, reportOption, reportValue1, reportValue2, valueText5, valueText4, valueText3, valueText9, table1, stageFlags1, rulers, he)
        kfo(1, look, numStages, lookData, outputFlag, valueA, valueB, bound1A, bound1B, msg, randomSeed, useRandom, panel, meanData, resultChoice, infiniteBound, reportOption, valueText5, valueText4, valueText3, valueText9, table1, stageFlags1, values1, values2, rulers, he)
        OutputPowerSummary(0, look, numStages, lookData, outputFlag, valueA, valueB, bound2A, bound2B, msg, randomSeed, useRandom, panel, meanData, resultChoice, infiniteBound, reportOption, reportValue1, reportValue2, valueText5, valueText4, valueText3, valueText9, table2, stageFlags2, rulers, he)
        kfo(0, look, numStages, lookData, outputFlag, valueA, valueB, bound2A, bound2B, msg, randomSeed, useRandom, panel, meanData, resultChoice, infiniteBound, reportOption, valueText5, valueText4, valueText3, valueText9, table2, stageFlags2, values3, values4, rulers, he)
    End Sub

    Private Sub LoadDesignColumn(ByRef grp As Integer, ByRef msg As Integer, ByRef opt As Integer,
                                 ByRef mean1 As Double, ByRef mean2 As Double, ByRef sd1 As Double, ByRef sd2 As Double,
                                 ByRef nIn1 As Double, ByRef nIN2 As Double, ByRef nT1 As Double, ByRef nT2 As Double,
                                 ByRef delta As Double, ByRef d_Max As Double, ByRef M_Max As Double,
                                 ByRef arrmatrix(,) As Double, ByRef Err As Double, ByRef nim As PassStructures.EquivalenceInputSet)

        Dim model As Integer
        Dim tempMax As Double

        grp = 0
        msg = 0
        sd1 = arrmatrix(1, opt)
        sd2 = arrmatrix(ConstantTable2.ConstantHashValue(2), opt)
        nT2 = arrmatrix(ConstantTable2.ConstantHashValue(12), opt)
        delta = arrmatrix(ConstantTable2.ConstantHashValue(7), opt)
        model = nim.AllocationMode
        Select Case model
            Case 0
                d_Max = NumericHelpers.RoundHalfAway(arrmatrix(ConstantTable2.ConstantHashValue(15), opt))
                If d_Max < ConstantTable2.ConstantKeyValue(0) Then
                    d_Max = ConstantTable2.ConstantKeyValue(0)
                End If
                M_Max = NumericHelpers.RoundHalfAway(arrmatrix(ConstantTable2.ConstantHashValue(8), opt))

            Case 1
                d_Max = NumericHelpers.RoundHalfAway(arrmatrix(ConstantTable2.ConstantHashValue(15), opt))
                If d_Max < ConstantTable2.ConstantKeyValue(0) Then
                    d_Max = ConstantTable2.ConstantKeyValue(0)
                End If
                tempMax = d_Max * arrmatrix(ConstantTable2.ConstantHashValue(8), opt)
                M_Max = Math.Abs(NumericHelpers.RoundHalfAway(tempMax))

            Case 2
                If nim.asak = ConstantTable2.ConstantHashValue(7) Then
                    tempMax = NumericHelpers.RoundHalfAway(arrmatrix(ConstantTable2.ConstantHashValue(15), opt)) * arrmatrix(ConstantTable2.ConstantHashValue(8), opt) / ConstantTable2.ConstantKeyValue(10)
                    d_Max = Math.Abs(NumericHelpers.RoundHalfAway(tempMax))
                    If d_Max < ConstantTable2.ConstantKeyValue(0) Then
                        d_Max = ConstantTable2.ConstantKeyValue(0)
                    End If
                    M_Max = Math.Abs(arrmatrix(ConstantTable2.ConstantHashValue(15), opt) - d_Max)
                Else
                    d_Max = NumericHelpers.RoundHalfAway(arrmatrix(ConstantTable2.ConstantHashValue(15), opt))
                    If d_Max < ConstantTable2.ConstantKeyValue(0) Then
                        d_Max = ConstantTable2.ConstantKeyValue(0)
                    End If
                    tempMax = d_Max / (arrmatrix(ConstantTable2.ConstantHashValue(8), opt) / ConstantTable2.ConstantKeyValue(10))
                    M_Max = Math.Abs(NumericHelpers.RoundHalfAway(tempMax) - d_Max)
                End If

        End Select

        If M_Max < ConstantTable2.ConstantKeyValue(0) Then
            M_Max = ConstantTable2.ConstantKeyValue(0)
        End If
        nIn1 = Math.Abs(arrmatrix(ConstantTable2.ConstantHashValue(6), opt))
        Err = ConstantTable2.ConstantKeyValue(0) - delta
        mean1 = ConstantTable2.ConstantKeyValue(9)
        mean2 = ConstantTable2.ConstantKeyValue(9)

    End Sub

    Private Sub SetInformationLevels(ByRef LookData As BoundaryCalculator.LookType, ByRef msg As Integer,
                                     ByRef sd1 As Double, ByRef sd2 As Double, ByRef nT1 As Double, ByRef nT2 As Double,
                                     ByRef info As Integer, ByRef dMax As Double, ByRef MMax As Double)

        Dim i As Integer
        Dim lastStage As Integer

        LookData.InfoVal = New Double(LookData.NumStages) {}
        LookData.InfoMaxVal = New Double(LookData.NumStages) {}
        lastStage = LookData.NumStages
        For i = 1 To lastStage
            LookData.Sample1Size(i) = ComputeEnrolled(LookData.Sample1Size(0), LookData.InfoPropsActTime(i), nT1, nT2, info, dMax, MMax)
            LookData.Sample2Size(i) = ComputeEnrolled(LookData.Sample2Size(0), LookData.InfoPropsActTime(i), nT1, nT2, info, dMax, MMax)
            LookData.InfoMaxVal(i) = ComputeInformation(LookData.Mean1Design, LookData.Mean2Design, LookData.Sample1Size(0), LookData.Sample2Size(0), sd1, sd2, nT1, nT2, info, dMax, MMax)
            LookData.InfoVal(i) = ComputeInformation(LookData.Mean1Design, LookData.Mean2Design, LookData.Sample1Size(i), LookData.Sample2Size(i), sd1, sd2, nT1, LookData.InfoPropsActTime(i) * nT2, info, dMax, MMax)
            If LookData.InfoMaxVal(i) <> ConstantTable2.ConstantKeyValue(5) Then
                LookData.InfoPropsAct(i) = LookData.InfoVal(i) / LookData.InfoMaxVal(i)
            End If
            LookData.TimeVal(i) = LookData.InfoPropsActTime(i) * nT2
        Next
        LookData.InfoMaxVal(0) = LookData.InfoMaxVal(LookData.NumStages)
    End Sub

    Private Sub CopyLooks(ByVal Stages As Integer, ByVal kfact As Double, ByRef rs2d As BoundaryCalculator.LookType(),
                          ByRef rs3d As BoundaryCalculator.LookType())

        Dim i As Integer

        i = 0
        Do While i <= Stages

            rs3d(i) = CType(rs2d(i).Clone, BoundaryCalculator.LookType)
            i = i + 1

        Loop

    End Sub

    Private Sub CopyEfficacyLooks(ByVal Stages As Integer, ByVal kfact As Double, ByRef rs1d As BoundaryCalculator.LookType(),
                                  ByRef rs2d As BoundaryCalculator.LookType())

        Dim i As Integer

        i = 0
        Do While i <= Stages
            rs2d(i) = CType(rs1d(i).Clone, BoundaryCalculator.LookType)
            rs2d(i).Sides = ConstantTable2.ConstantKeyValue(0)
            rs2d(i).TestAlpha = rs2d(i).TestAlpha / kfact
            rs2d(i).AlternativeHypo = ConstantTable2.ConstantHashValue(2)

            i = i + 1
        Loop

    End Sub

    Private Sub CopyHarmLooks(ByVal Stages As Integer, ByVal kfact As Double, ByRef rs1d As BoundaryCalculator.LookType(),
                              ByRef rs2d As BoundaryCalculator.LookType())

        Dim i As Integer

        i = 0
        Do While i <= Stages
            rs2d(i) = CType(rs1d(i).Clone, BoundaryCalculator.LookType)

            Dim spendingl As BoundaryCalculator.SpendingFnType

            rs2d(i).Sides = ConstantTable2.ConstantKeyValue(0)
            rs2d(i).TestAlpha = rs2d(i).TestAlpha / kfact
            rs2d(i).AlternativeHypo = ConstantTable2.ConstantHashValue(2)

            'copy the harm spending function to the efficacy slot
            spendingl = CType(rs2d(i).BoundaryHarmSpending.Clone, BoundaryCalculator.SpendingFnType)
            rs2d(i).BoundaryEfficacySpending = spendingl

            i = i + 1
        Loop

    End Sub

    Private Sub CopyFutilityEfficacyLooks(ByVal Stages As Integer, ByVal kfact As Double, ByRef rs1d As BoundaryCalculator.LookType(),
                                          ByRef rs2d As BoundaryCalculator.LookType())

        Dim i As Integer

        i = 0
        Do While i <= Stages
            rs2d(i) = CType(rs1d(i).Clone, BoundaryCalculator.LookType)

            Dim spendinglFE As BoundaryCalculator.SpendingFnType

            rs2d(i).Sides = ConstantTable2.ConstantKeyValue(0)
            rs2d(i).TestAlpha = rs2d(i).TestBeta / kfact
            rs2d(i).AlternativeHypo = ConstantTable2.ConstantHashValue(2)

            'copy the futility efficacy spending function to the efficacy slot
            spendinglFE = CType(rs2d(i).BoundaryFutilityEfficacySpending.Clone, BoundaryCalculator.SpendingFnType)
            rs2d(i).BoundaryEfficacySpending = spendinglFE

            i = i + 1
        Loop
    End Sub

    Private Sub CopyFutilityHarmLooks(ByVal Stages As Integer, ByVal kfact As Double, ByRef rs1d As BoundaryCalculator.LookType(),
                                      ByRef rs2d As BoundaryCalculator.LookType())

        Dim i As Integer

        i = 0
        Do While i <= Stages
            rs2d(i) = CType(rs1d(i).Clone, BoundaryCalculator.LookType)

            Dim spendingl As BoundaryCalculator.SpendingFnType

            rs2d(i).Sides = ConstantTable2.ConstantKeyValue(0)
            rs2d(i).TestAlpha = rs2d(i).TestBeta / kfact
            rs2d(i).AlternativeHypo = ConstantTable2.ConstantHashValue(2)

            'copy the futility harm spending function to the efficacy slot
            spendingl = CType(rs2d(i).BoundaryFutilityHarmSpending.Clone, BoundaryCalculator.SpendingFnType)
            rs2d(i).BoundaryEfficacySpending = spendingl

            i = i + 1
        Loop

    End Sub

    Private Function ComputeEnrolled(ByVal fullSize As Double, ByRef proportion As Double, ByRef accrualTime As Double,
                                     ByRef totalTime As Double, ByRef accrualFlag As Integer, ByRef accrualPercent As Double,
                                     ByRef accrualShape As Double) As Double

        Dim denominator As Double
        Dim numerator As Double
        Dim gamma As Double
        Dim calendarTime As Double = proportion * totalTime

        If accrualFlag = 0 Then
            gamma = SurvivalSolver.SolveRootValue(accrualTime, accrualPercent)
        Else
            gamma = accrualShape
        End If

        If calendarTime >= accrualTime Then
            Return fullSize
        End If
        If gamma = ConstantTable2.ConstantKeyValue(5) Then
            Return ConstantTable2.ConstantKeyValue(0) / accrualTime * calendarTime * fullSize
        End If
        numerator = ConstantTable2.ConstantKeyValue(0) - Math.Exp(-gamma * calendarTime)
        If calendarTime = ConstantTable2.ConstantKeyValue(5) Then
            denominator = ConstantTable2.ConstantKeyValue(9)
        Else
            denominator = ConstantTable2.ConstantKeyValue(0) - Math.Exp(-gamma * accrualTime)
        End If
        If denominator <> ConstantTable2.ConstantKeyValue(9) Then
            Return numerator / denominator * fullSize
        End If
        Return ConstantTable2.ConstantKeyValue(9)
    End Function

    Private Function ComputeInformation(ByVal hazard1 As Double, ByVal hazard2 As Double,
                                        ByVal n1 As Double, ByVal n2 As Double,
                                        ByRef dropout1 As Double, ByRef dropout2 As Double,
                                        ByRef accrualTime As Double, ByRef studyTime As Double,
                                        ByRef accrualFlag As Integer, ByRef accrualPercent As Double,
                                        ByRef accrualShape As Double) As Double

        Dim info1 As Double = 0
        Dim info2 As Double = 0
        Dim part1 As Double = 0
        Dim part2 As Double = 0
        Dim part3 As Double = 0
        Dim part4 As Double = 0
        Dim total As Double
        Dim leading As Double
        Dim ratio As Double
        Dim gamma As Double
        Dim accrual As Double = accrualTime

        If accrual > studyTime Then
            accrual = studyTime
        End If
        If accrualFlag = 0 Then
            gamma = SurvivalSolver.SolveRootValue(accrual, accrualPercent)
        Else
            gamma = accrualShape
        End If

        If gamma <> ConstantTable2.ConstantKeyValue(5) Then
            leading = hazard1 * gamma * Math.Exp(-(hazard1 + dropout1) * studyTime)
            part1 = ConstantTable2.ConstantKeyValue(0) - Math.Exp((hazard1 + dropout1 - gamma) * accrual)
            part2 = ConstantTable2.ConstantKeyValue(0) - Math.Exp(-gamma * accrual)
            part3 = hazard1 + dropout1
            part4 = hazard1 + dropout1 - gamma
            If part2 <> ConstantTable2.ConstantKeyValue(5) And part3 <> ConstantTable2.ConstantKeyValue(5) And part4 <> ConstantTable2.ConstantKeyValue(5) Then
                ratio = leading * part1 / (part2 * part3 * part4)
                info1 = hazard1 * hazard1 / (hazard1 / part3 + ratio)
            End If
            leading = hazard2 * gamma * Math.Exp(-(hazard2 + dropout2) * studyTime)
            part1 = ConstantTable2.ConstantKeyValue(0) - Math.Exp((hazard2 + dropout2 - gamma) * accrual)
            part2 = ConstantTable2.ConstantKeyValue(0) - Math.Exp(-gamma * accrual)
            part3 = hazard2 + dropout2
            part4 = hazard2 + dropout2 - gamma
            If part2 <> ConstantTable2.ConstantKeyValue(5) And part3 <> ConstantTable2.ConstantKeyValue(5) And part4 <> ConstantTable2.ConstantKeyValue(5) Then
                ratio = leading * part1 / (part2 * part3 * part4)
                info2 = hazard2 * hazard2 / (hazard2 / part3 + ratio)
            End If
        Else
            leading = hazard1 * Math.Exp(-(hazard1 + dropout1) * studyTime)
            part1 = ConstantTable2.ConstantKeyValue(0) - Math.Exp((hazard1 + dropout1) * accrual)
            part2 = accrual
            part3 = hazard1 + dropout1
            part4 = hazard1 + dropout1
            If part2 <> ConstantTable2.ConstantKeyValue(5) And part3 <> ConstantTable2.ConstantKeyValue(5) And part4 <> ConstantTable2.ConstantKeyValue(5) Then
                ratio = leading * part1 / (part2 * part3 * part4)
                info1 = hazard1 * hazard1 / (hazard1 / part3 + ratio)
            End If
            leading = hazard2 * Math.Exp(-(hazard2 + dropout2) * studyTime)
            part1 = ConstantTable2.ConstantKeyValue(0) - Math.Exp((hazard2 + dropout2) * accrual)
            part2 = accrual
            part3 = hazard2 + dropout2
            part4 = hazard2 + dropout2
            If part2 <> ConstantTable2.ConstantKeyValue(5) And part3 <> ConstantTable2.ConstantKeyValue(5) And part4 <> ConstantTable2.ConstantKeyValue(5) Then
                ratio = leading * part1 / (part2 * part3 * part4)
                info2 = hazard2 * hazard2 / (hazard2 / part3 + ratio)
            End If
        End If

        total = info1 / n1 + info2 / n2
        If total > ConstantTable2.ConstantKeyValue(5) Then
            total = ConstantTable2.ConstantKeyValue(0) / total
        End If
        Return total
    End Function

    Private Sub OutputBoundaryTables(ByRef grp As Integer, ByRef msg As Integer, ByRef rslt() As BoundaryCalculator.LookType,
                                     ByRef info As Integer, ByRef NumTimes As Integer, ByRef level As Double,
                                     ByRef directions As String, ByRef alphas As String, ByRef betas As String, ByRef powers As String, ByRef n1s As String,
                                     ByRef c() As Object, ByRef ChartRulers() As PassStructures.RulerType, ByRef he As PassStructures.HeType)

        Dim side As Integer

        Select Case rslt(0).GSDesign
            Case 1
                side = 0
                kfj(side, grp, msg, rslt, info, NumTimes, level, directions, alphas, betas, powers, n1s, c, ChartRulers, he)
            Case 2
                side = 0
                kfj(side, grp, msg, rslt, info, NumTimes, level, directions, alphas, betas, powers, n1s, c, ChartRulers, he)
            Case 3
                If NumTimes = 0 Then
                    side = 1
                    kfj(side, grp, msg, rslt, info, NumTimes, level, directions, alphas, betas, powers, n1s, c, ChartRulers, he)
                    side = ConstantTable2.ConstantHashValue(2)
                    kfj(side, grp, msg, rslt, info, NumTimes, level, directions, alphas, betas, powers, n1s, c, ChartRulers, he)
                    side = ConstantTable2.ConstantHashValue(12)
                    kfj(side, grp, msg, rslt, info, NumTimes, level, directions, alphas, betas, powers, n1s, c, ChartRulers, he)
                Else
                    side = 1
                    kfj(side, grp, msg, rslt, info, NumTimes, level, directions, alphas, betas, powers, n1s, c, ChartRulers, he)
                End If
            Case 4
                side = 0
                kfj(side, grp, msg, rslt, info, NumTimes, level, directions, alphas, betas, powers, n1s, c, ChartRulers, he)
            Case 5
                side = 0
                kfj(side, grp, msg, rslt, info, NumTimes, level, directions, alphas, betas, powers, n1s, c, ChartRulers, he)
            Case 6
                If NumTimes = 0 Then
                    side = 1
                    kfj(side, grp, msg, rslt, info, NumTimes, level, directions, alphas, betas, powers, n1s, c, ChartRulers, he)
                    side = ConstantTable2.ConstantHashValue(2)
                    kfj(side, grp, msg, rslt, info, NumTimes, level, directions, alphas, betas, powers, n1s, c, ChartRulers, he)
                    side = ConstantTable2.ConstantHashValue(12)
                    kfj(side, grp, msg, rslt, info, NumTimes, level, directions, alphas, betas, powers, n1s, c, ChartRulers, he)
                Else
                    side = 1
                    kfj(side, grp, msg, rslt, info, NumTimes, level, directions, alphas, betas, powers, n1s, c, ChartRulers, he)
                End If
            Case 7
                side = 0
                kfj(side, grp, msg, rslt, info, NumTimes, level, directions, alphas, betas, powers, n1s, c, ChartRulers, he)
            Case 8
                side = 0
                kfj(side, grp, msg, rslt, info, NumTimes, level, directions, alphas, betas, powers, n1s, c, ChartRulers, he)
            Case 9
                If NumTimes = 0 Then
                    side = 1
                    kfj(side, grp, msg, rslt, info, NumTimes, level, directions, alphas, betas, powers, n1s, c, ChartRulers, he)
                    side = ConstantTable2.ConstantHashValue(2)
                    kfj(side, grp, msg, rslt, info, NumTimes, level, directions, alphas, betas, powers, n1s, c, ChartRulers, he)
                    side = ConstantTable2.ConstantHashValue(12)
                    kfj(side, grp, msg, rslt, info, NumTimes, level, directions, alphas, betas, powers, n1s, c, ChartRulers, he)
                Else
                    side = 1
                    kfj(side, grp, msg, rslt, info, NumTimes, level, directions, alphas, betas, powers, n1s, c, ChartRulers, he)
                End If
        End Select

    End Sub

    Private Sub OutputBoundaryCharts(ByRef grp As Integer, ByRef msg As Integer, ByRef rslt() As BoundaryCalculator.LookType,
                                     ByRef info As Integer, ByRef NumTimes As Integer, ByRef level As Double,
                                     ByRef directions As String, ByRef alphas As String, ByRef betas As String, ByRef powers As String, ByRef n1s As String,
                                     ByRef c() As Object, ByRef ChartRulers() As PassStructures.RulerType, ByRef he As PassStructures.HeType)

        Dim side As Integer

        Select Case rslt(0).GSDesign
            Case 1
                side = 0
                kfl(side, grp, msg, rslt, info, NumTimes, level, directions, alphas, betas, powers, n1s, c, ChartRulers, he)
            Case 2
                side = 0
                kfl(side, grp, msg, rslt, info, NumTimes, level, directions, alphas, betas, powers, n1s, c, ChartRulers, he)
            Case 3
                If NumTimes = 0 Then
                    side = 1
                    kfl(side, grp, msg, rslt, info, NumTimes, level, directions, alphas, betas, powers, n1s, c, ChartRulers, he)
                    side = ConstantTable2.ConstantHashValue(2)
                    kfl(side, grp, msg, rslt, info, NumTimes, level, directions, alphas, betas, powers, n1s, c, ChartRulers, he)
                Else
                    side = 1
                    kfl(side, grp, msg, rslt, info, NumTimes, level, directions, alphas, betas, powers, n1s, c, ChartRulers, he)
                End If
            Case 4
                side = 0
                kfl(side, grp, msg, rslt, info, NumTimes, level, directions, alphas, betas, powers, n1s, c, ChartRulers, he)
            Case 5
                side = 0
                kfl(side, grp, msg, rslt, info, NumTimes, level, directions, alphas, betas, powers, n1s, c, ChartRulers, he)
            Case 6
                If NumTimes = 0 Then
                    side = 1
                    kfl(side, grp, msg, rslt, info, NumTimes, level, directions, alphas, betas, powers, n1s, c, ChartRulers, he)
                    side = ConstantTable2.ConstantHashValue(2)
                    kfl(side, grp, msg, rslt, info, NumTimes, level, directions, alphas, betas, powers, n1s, c, ChartRulers, he)
                Else
                    side = 1
                    kfl(side, grp, msg, rslt, info, NumTimes, level, directions, alphas, betas, powers, n1s, c, ChartRulers, he)
                End If
            Case 7
                side = 0
                kfl(side, grp, msg, rslt, info, NumTimes, level, directions, alphas, betas, powers, n1s, c, ChartRulers, he)
            Case 8
                side = 0
                kfl(side, grp, msg, rslt, info, NumTimes, level, directions, alphas, betas, powers, n1s, c, ChartRulers, he)
            Case 9
                If NumTimes = 0 Then
                    side = 1
                    kfl(side, grp, msg, rslt, info, NumTimes, level, directions, alphas, betas, powers, n1s, c, ChartRulers, he)
                    side = ConstantTable2.ConstantHashValue(2)
                    kfl(side, grp, msg, rslt, info, NumTimes, level, directions, alphas, betas, powers, n1s, c, ChartRulers, he)
                Else
                    side = 1
                    kfl(side, grp, msg, rslt, info, NumTimes, level, directions, alphas, betas, powers, n1s, c, ChartRulers, he)
                End If
        End Select

    End Sub

    Private Sub OutputPowerSummary(ByRef caseType As Integer, ByRef look As Integer, ByRef numStages As Integer,
                                   ByRef lookData() As BoundaryCalculator.LookType, ByRef outputCount As Integer,
                                   ByRef valueA As Double, ByRef valueB As Double, ByRef boundA As Double, ByRef boundB As Double,
                                   ByRef msg As Integer, ByRef randomSeed As Double, ByRef useRandom As Boolean,
                                   ByRef panel As PASS_2025.PanelFrm, ByRef meanData As BoundaryCalculator.GSMeanType,
                                   ByRef designChoice As Integer, ByRef infiniteBound As Double, ByRef reportOption As Integer,
                                   ByRef reportValue1 As Double, ByRef reportValue2 As Double,
                                   ByRef text1 As String, ByRef text2 As String, ByRef text3 As String, ByRef text4 As String,
                                   ByRef table(,) As Object, ByRef overlapCounts() As Integer,
                                   ByRef rulers() As PassStructures.RulerType, ByRef he As PassStructures.HeType)

        Dim overlapTotal As Integer = 0
        Dim overlapText As String = Nothing
        Dim directionText As String = Nothing
        Dim stage As Integer = 0
        Dim lastStage As Integer
        Dim delIndex As Integer = 1
        Dim headingDone As Integer = 0

        outputCount = 0
        For grp As Integer = 1 To numStages
            If outputCount = 0 Or headingDone = 0 Then
                headingDone = 1
                If caseType = 0 Then
                    If lookData(0).AlternativeHypo = 1 Then
                        ArgumentPacker.SetReportTitle(StringTable.GetString(1320827), 0, he)
                    Else
                        ArgumentPacker.SetReportTitle(StringTable.GetString(1317952), 0, he)
                    End If
                Else
                    ArgumentPacker.SetReportTitle(StringTable.GetString(1318033) & CStr(lookData(look).Del(delIndex).Delta), 0, he)
                End If
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1318130), 0, TextFormatter.FormatValue(msg, 0), 0, he, ConstantTable2.ConstantHashValue(12))
                ArgumentPacker.AddSubheading1Indexed(PseudoRandom.FormatValueLine(randomSeed, useRandom, StringTable.GetString(1318105)), ConstantTable2.ConstantHashValue(2), he, ConstantTable2.ConstantHashValue(12))
                lastStage = numStages
                For stage = 1 To lastStage
                    overlapTotal = overlapTotal + overlapCounts(stage)
                Next
                If overlapTotal > 0 Then
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1318107), 0, StringTable.GetString(1318103), 0, he, ConstantTable2.ConstantHashValue(12))
                    Dim lastIndex As Integer = numStages
                    For index As Integer = 1 To lastIndex
                        overlapText = overlapText & StringTable.GetString(1318240) & index.ToString() & StringTable.GetString(1318745) & CStr(overlapCounts(index))
                        If index < numStages Then
                            overlapText &= StringTable.GetString(1318748)
                        End If
                    Next
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1316979), 0, overlapText, 0, he, ConstantTable2.ConstantHashValue(12))
                End If
                BoundaryCalculator.ValidateLookupBindings(lookData(0), he)
                BoundaryCalculator.ValidateLookupDesign(designChoice, lookData(0), he)
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1316955), 0, lookData(0).AltHypoStr, 0, he, ConstantTable2.ConstantHashValue(12))
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1316931), 0, lookData(0).NoninferiorityMargin, 0, he, ConstantTable2.ConstantHashValue(12))
                directionText = StringTable.GetString(1316967)
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1317025), 0, directionText, 0, he, ConstantTable2.ConstantHashValue(12))
                If caseType = 0 Then
                    If lookData(0).AlternativeHypo = 1 Then
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1317022), 0, CStr(lookData(0).Del(delIndex).SecondMoment) & StringTable.GetString(1317010) & CStr(lookData(0).Del(delIndex).SecondMoment) & StringTable.GetString(1317127) & CStr(lookData(0).NoninferiorityMargin) & StringTable.GetString(1317760) & CStr(lookData(0).Del(delIndex).SecondMoment + lookData(0).NoninferiorityMargin), 0, he, ConstantTable2.ConstantHashValue(12))
                    Else
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1317022), 0, CStr(lookData(0).Del(delIndex).SecondMoment) & StringTable.GetString(1317828) & CStr(lookData(0).Del(delIndex).SecondMoment) & StringTable.GetString(1315940) & CStr(lookData(0).NoninferiorityMargin) & StringTable.GetString(1317760) & CStr(lookData(0).Del(delIndex).SecondMoment - lookData(0).NoninferiorityMargin), 0, he, ConstantTable2.ConstantHashValue(12))
                    End If
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1336199), 0, lookData(0).Del(delIndex).SecondMoment, 0, he, ConstantTable2.ConstantHashValue(12))
                    If lookData(0).AlternativeHypo = 1 Then
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1336317), 0, StringTable.GetString(1327751) & CStr(lookData(0).NoninferiorityMargin), 0, he, ConstantTable2.ConstantHashValue(12))
                    Else
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1336317), 0, StringTable.GetString(1353155) & CStr(-lookData(0).NoninferiorityMargin), 0, he, ConstantTable2.ConstantHashValue(12))
                    End If
                Else
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1317022), 0, lookData(0).Del(delIndex).FirstMoment, 0, he, ConstantTable2.ConstantHashValue(12))
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1336199), 0, lookData(0).Del(delIndex).SecondMoment, 0, he, ConstantTable2.ConstantHashValue(12))
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1336317), 0, lookData(0).Del(delIndex).Delta, 0, he, ConstantTable2.ConstantHashValue(12))
                End If
                Select Case lookData(0).GSDesign
                    Case 1
                        ArgumentPacker.AddColumnTitlesFive("", 0, "", 0, "", 0, StringTable.GetString(1353308), 0, StringTable.GetString(1343556), 0, he)
                        ArgumentPacker.AddColumnTitlesFive(StringTable.GetString(1343677), 0, StringTable.GetString(1343667), 0, StringTable.GetString(1344038), 0, StringTable.GetString(1343556), 0, StringTable.GetString(1344014), 0, he)
                    Case 2, 3
                        If lookData(0).GSDesign = ConstantTable2.ConstantHashValue(2) Then
                            lookData(0).AlternativeHypo = ConstantTable2.ConstantHashValue(2)
                        End If
                        ArgumentPacker.AddColumnTitlesFive("", 0, "", 0, "", 0, StringTable.GetString(1344094), 0, StringTable.GetString(1347874), 0, he)
                        ArgumentPacker.AddColumnTitlesSeven(StringTable.GetString(1343677), 0, StringTable.GetString(1343667), 0, StringTable.GetString(1344038), 0, StringTable.GetString(1343556), 0, StringTable.GetString(1344014), 0, StringTable.GetString(1343556), 0, StringTable.GetString(1344014), 0, he)
                    Case 4
                        ArgumentPacker.AddColumnTitlesFive("", 0, "", 0, "", 0, StringTable.GetString(1372155), 0, StringTable.GetString(1372123), 0, he)
                        ArgumentPacker.AddColumnTitlesSeven(StringTable.GetString(1343677), 0, StringTable.GetString(1343667), 0, StringTable.GetString(1344038), 0, StringTable.GetString(1343556), 0, StringTable.GetString(1344014), 0, StringTable.GetString(1343556), 0, StringTable.GetString(1344014), 0, he)
                    Case 5, 6
                        If lookData(0).GSDesign = ConstantTable2.ConstantHashValue(15) Then
                            lookData(0).AlternativeHypo = ConstantTable2.ConstantHashValue(2)
                        End If
                        If lookData(0).AlternativeHypo = ConstantTable2.ConstantHashValue(2) Then
                            ArgumentPacker.AddColumnTitlesEight("", 0, "", 0, "", 0, StringTable.GetString(1370520), 0, "", 0, "", 0, "", 0, StringTable.GetString(1370509), 0, he)
                        Else
                            ArgumentPacker.AddColumnTitlesEight("", 0, "", 0, "", 0, StringTable.GetString(1369545), 0, "", 0, "", 0, "", 0, StringTable.GetString(1363945), 0, he)
                        End If
                        ArgumentPacker.AddColumnTitlesTen("", 0, "", 0, "", 0, StringTable.GetString(1344094), 0, "", 0, StringTable.GetString(1363935), 0, "", 0, StringTable.GetString(1360726), 0, "", 0, StringTable.GetString(1367496), 0, he)
                        ArgumentPacker.AddColumnTitlesEleven(StringTable.GetString(1343677), 0, StringTable.GetString(1343667), 0, StringTable.GetString(1344038), 0, StringTable.GetString(1367668), 0, StringTable.GetString(1367630), 0, StringTable.GetString(1367668), 0, StringTable.GetString(1367630), 0, StringTable.GetString(1367668), 0, StringTable.GetString(1367630), 0, StringTable.GetString(1367668), 0, StringTable.GetString(1367630), 0, he)
                    Case 7
                        ArgumentPacker.AddColumnTitlesFive("", 0, "", 0, "", 0, StringTable.GetString(1372155), 0, StringTable.GetString(1372123), 0, he)
                        ArgumentPacker.AddColumnTitlesSeven(StringTable.GetString(1343677), 0, StringTable.GetString(1343667), 0, StringTable.GetString(1344038), 0, StringTable.GetString(1343556), 0, StringTable.GetString(1344014), 0, StringTable.GetString(1343556), 0, StringTable.GetString(1344014), 0, he)
                    Case 8, 9
                        If lookData(0).GSDesign = ConstantTable2.ConstantHashValue(24) Then
                            lookData(0).AlternativeHypo = ConstantTable2.ConstantHashValue(2)
                        End If
                        If lookData(0).AlternativeHypo = ConstantTable2.ConstantHashValue(2) Then
                            ArgumentPacker.AddColumnTitlesEight("", 0, "", 0, "", 0, StringTable.GetString(1370520), 0, "", 0, "", 0, "", 0, StringTable.GetString(1370509), 0, he)
                        Else
                            ArgumentPacker.AddColumnTitlesEight("", 0, "", 0, "", 0, StringTable.GetString(1369545), 0, "", 0, "", 0, "", 0, StringTable.GetString(1363945), 0, he)
                        End If
                        ArgumentPacker.AddColumnTitlesTen("", 0, "", 0, "", 0, StringTable.GetString(1344094), 0, "", 0, StringTable.GetString(1363935), 0, "", 0, StringTable.GetString(1360726), 0, "", 0, StringTable.GetString(1367496), 0, he)
                        ArgumentPacker.AddColumnTitlesEleven(StringTable.GetString(1343677), 0, StringTable.GetString(1343667), 0, StringTable.GetString(1344038), 0, StringTable.GetString(1367668), 0, StringTable.GetString(1367630), 0, StringTable.GetString(1367668), 0, StringTable.GetString(1367630), 0, StringTable.GetString(1367668), 0, StringTable.GetString(1367630), 0, StringTable.GetString(1367668), 0, StringTable.GetString(1367630), 0, he)
                End Select
            End If

            outputCount = outputCount + 1
            Select Case lookData(0).GSDesign
                Case 1
                    ArgumentPacker.PackConvertedFive(table(grp, 0), 0, table(grp, 1), 0, table(grp, ConstantTable2.ConstantHashValue(2)), 0, table(grp, ConstantTable2.ConstantHashValue(7)), 0, table(grp, ConstantTable2.ConstantHashValue(15)), 0, he, "", 0)
                Case 2, 3
                    ArgumentPacker.PackConvertedSeven(table(grp, 0), 0, table(grp, 1), 0, table(grp, ConstantTable2.ConstantHashValue(2)), 0, table(grp, ConstantTable2.ConstantHashValue(7)), 0, table(grp, ConstantTable2.ConstantHashValue(15)), 0, table(grp, ConstantTable2.ConstantHashValue(8)), 0, table(grp, ConstantTable2.ConstantHashValue(6)), 0, he, "", 0)
                Case 4
                    ArgumentPacker.PackConvertedSeven(table(grp, 0), 0, table(grp, 1), 0, table(grp, ConstantTable2.ConstantHashValue(2)), 0, table(grp, ConstantTable2.ConstantHashValue(7)), 0, table(grp, ConstantTable2.ConstantHashValue(15)), 0, table(grp, ConstantTable2.ConstantHashValue(8)), 0, table(grp, ConstantTable2.ConstantHashValue(6)), 0, he, "", 0)
                Case 5, 6
                    ArgumentPacker.PackConvertedEleven(table(grp, 0), 0, table(grp, 1), 0, table(grp, ConstantTable2.ConstantHashValue(2)), 0, table(grp, ConstantTable2.ConstantHashValue(7)), 0, table(grp, ConstantTable2.ConstantHashValue(15)), 0, table(grp, ConstantTable2.ConstantHashValue(8)), 0, table(grp, ConstantTable2.ConstantHashValue(6)), 0, table(grp, ConstantTable2.ConstantHashValue(24)), 0, table(grp, ConstantTable2.ConstantHashValue(25)), 0, table(grp, ConstantTable2.ConstantHashValue(4)), 0, table(grp, ConstantTable2.ConstantHashValue(3)), 0, he, "", 0)
                Case 7
                    ArgumentPacker.PackConvertedSeven(table(grp, 0), 0, table(grp, 1), 0, table(grp, ConstantTable2.ConstantHashValue(2)), 0, table(grp, ConstantTable2.ConstantHashValue(7)), 0, table(grp, ConstantTable2.ConstantHashValue(15)), 0, table(grp, ConstantTable2.ConstantHashValue(8)), 0, table(grp, ConstantTable2.ConstantHashValue(6)), 0, he, "", 0)
                Case 8, 9
                    ArgumentPacker.PackConvertedEleven(table(grp, 0), 0, table(grp, 1), 0, table(grp, ConstantTable2.ConstantHashValue(2)), 0, table(grp, ConstantTable2.ConstantHashValue(7)), 0, table(grp, ConstantTable2.ConstantHashValue(15)), 0, table(grp, ConstantTable2.ConstantHashValue(8)), 0, table(grp, ConstantTable2.ConstantHashValue(6)), 0, table(grp, ConstantTable2.ConstantHashValue(24)), 0, table(grp, ConstantTable2.ConstantHashValue(25)), 0, table(grp, ConstantTable2.ConstantHashValue(4)), 0, table(grp, ConstantTable2.ConstantHashValue(3)), 0, he, "", 0)
            End Select
        Next
        ArgumentPacker.AddFooter1Indexed(StringTable.GetString(1367918), 0, he, 0)
        ArgumentPacker.FinishReportTable(he, 1, -1, "", "", 0, CType(ConstantTable2.ConstantHashValue(0), PASS_2025.Enums._Precision), ConstantTable2.ConstantSingleValue(0), ConstantTable2.ConstantSingleValue(1), ConstantTable2.ConstantSingleValue(2), 1, ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(1), ConstantTable2.ConstantSingleValue(1), ConstantTable2.ConstantSingleValue(1), ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(2))
    End Sub

    Private Function FormatIfBeyond(ByRef stage As Integer, ByRef limit As Integer, ByRef value As Double, ByRef formatText As String) As String
        Dim result As String = Nothing
        If stage <= limit Then
            result = ""
        ElseIf value <> ConstantTable2.ConstantKeyValue(9) Then
            result = TextFormatter.FormatWithPattern(value, formatText)
        End If
        Return result
    End Function

    Private Sub SetLineDirections(ByRef inputs As ChartModel.SpInParmsType, ByRef lookData() As BoundaryCalculator.LookType)
        Dim hypo As Integer = lookData(0).AlternativeHypo
        With inputs.GSParms
            Select Case lookData(0).GSDesign
                Case 1
                    Select Case hypo
                        Case 1
                            .LineUpDown(ConstantTable2.ConstantHashValue(2)) = 0
                        Case ConstantTable2.ConstantHashValue(2)
                            .LineUpDown(ConstantTable2.ConstantHashValue(2)) = 1
                    End Select
                Case 2
                    .LineUpDown(ConstantTable2.ConstantHashValue(2)) = 1
                    .LineUpDown(ConstantTable2.ConstantHashValue(12)) = 0
                Case 3
                    Select Case hypo
                        Case 1
                            .LineUpDown(ConstantTable2.ConstantHashValue(2)) = 0
                            .LineUpDown(ConstantTable2.ConstantHashValue(12)) = 1
                        Case ConstantTable2.ConstantHashValue(2)
                            .LineUpDown(ConstantTable2.ConstantHashValue(2)) = 1
                            .LineUpDown(ConstantTable2.ConstantHashValue(12)) = 0
                    End Select
                Case 4
                    Select Case hypo
                        Case 1
                            .LineUpDown(ConstantTable2.ConstantHashValue(2)) = 0
                            .LineUpDown(ConstantTable2.ConstantHashValue(7)) = 1
                        Case ConstantTable2.ConstantHashValue(2)
                            .LineUpDown(ConstantTable2.ConstantHashValue(2)) = 1
                            .LineUpDown(ConstantTable2.ConstantHashValue(7)) = 0
                    End Select
                Case 5
                    .LineUpDown(ConstantTable2.ConstantHashValue(2)) = 1
                    .LineUpDown(ConstantTable2.ConstantHashValue(7)) = 0
                    .LineUpDown(ConstantTable2.ConstantHashValue(12)) = 0
                    .LineUpDown(ConstantTable2.ConstantHashValue(15)) = 1
                Case 6
                    Select Case hypo
                        Case 1
                            .LineUpDown(ConstantTable2.ConstantHashValue(2)) = 0
                            .LineUpDown(ConstantTable2.ConstantHashValue(7)) = 1
                            .LineUpDown(ConstantTable2.ConstantHashValue(12)) = 1
                            .LineUpDown(ConstantTable2.ConstantHashValue(15)) = 0
                        Case ConstantTable2.ConstantHashValue(2)
                            .LineUpDown(ConstantTable2.ConstantHashValue(2)) = 1
                            .LineUpDown(ConstantTable2.ConstantHashValue(7)) = 0
                            .LineUpDown(ConstantTable2.ConstantHashValue(12)) = 0
                            .LineUpDown(ConstantTable2.ConstantHashValue(15)) = 1
                    End Select
                Case 7
                    Select Case hypo
                        Case 1
                            .LineUpDown(ConstantTable2.ConstantHashValue(7)) = 1
                        Case ConstantTable2.ConstantHashValue(2)
                            .LineUpDown(ConstantTable2.ConstantHashValue(7)) = 0
                    End Select
                Case 8
                    .LineUpDown(ConstantTable2.ConstantHashValue(7)) = 0
                    .LineUpDown(ConstantTable2.ConstantHashValue(15)) = 1
                Case 9
                    Select Case hypo
                        Case 1
                            .LineUpDown(ConstantTable2.ConstantHashValue(7)) = 1
                            .LineUpDown(ConstantTable2.ConstantHashValue(15)) = 0
                        Case ConstantTable2.ConstantHashValue(2)
                            .LineUpDown(ConstantTable2.ConstantHashValue(7)) = 0
                            .LineUpDown(ConstantTable2.ConstantHashValue(15)) = 1
                    End Select
            End Select
        End With
    End Sub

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
