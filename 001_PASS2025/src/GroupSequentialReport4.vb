' Builds, solves and reports a group sequential design that compares two means.
' RunGroupSequentialMeans reads panel settings into looks(0) and meanSettings, and
' BoundaryCalculator.qnz fills the spending records the chosen design needs. It then spreads
' information across the stages and solves stage boundaries for one of nine design codes.
' Multi-role designs work on cloned look arrays, each retargeted by a CopyLooksFor helper, and the
' solved bounds, cumulative spending and nominal levels are then mapped back onto looks. The looks
' array is the state shared by every step, and its Hold fields restore the hypothesis, alpha and
' beta after the clones change them. Result runs, summary, plots, detail, boundary, spending and
' numeric reports follow in a fixed order on the finished looks.
Imports PASS_2025.BoundaryCalculator
Imports PASS_2025.PassStructures

Partial Module GroupSequentialReport4
    ''' <summary>
    ''' Nearly every argument is ByRef and also serves as an output. Formats, report flags,
    ''' spendingMode, boundaryScale, resultChoice and the looks array are all written here from
    ''' panel values, so the caller sees them afterwards. The routine returns early if qnz leaves a
    ''' message in errorMessage or if the information spacing list is rejected. Reports are written
    ''' only when the check after the first result run passes.
    ''' </summary>
    Private Sub RunGroupSequentialMeans(ByRef calcMode As Integer, ByRef targetValue As Double, ByRef solveFlag As Integer, ByRef resultIndex As Integer, _
ByRef mean1 As Double, ByRef mean2 As Double, ByRef margin As Double, ByRef sigma1 As Double, ByRef sigma2 As Double, _
ByRef alpha As Double, ByRef sampleSize1 As Double, ByRef sampleSize2 As Double, ByRef secondResult1 As Double, ByRef secondResult2 As Double, _
ByRef firstResult1 As Double, ByRef firstResult2 As Double, ByRef firstResult As Double, ByRef secondResult As Double, ByRef boundLimit As Double, _
ByRef precision As Double, ByRef designMean As Double, ByRef looks() As LookType, ByRef stageCount As Integer, ByRef firstScenario As Integer, _
ByRef scenario As Integer, ByRef lastScenario As Integer, ByRef iterationCount As Integer, ByRef seedValue As Double, _
ByRef useSeed As Boolean, ByRef addedLooks() As Integer, ByRef plotSelections() As Integer, ByRef errorMessage As String, _
ByRef spendingMode As Integer, ByRef summaryReportFlag As Integer, ByRef detailReportFlag As Integer, ByRef boundaryReportFlag As Integer, _
ByRef alphaReportFlag As Integer, ByRef betaReportFlag As Integer, ByRef panel() As PanelObjType, ByRef reportValues() As Object, _
ByRef plotCount As Integer, ByRef resultRow As Integer, ByRef sections() As SectionListType, ByRef boundaryScale As Integer, _
ByRef resultChoice As Integer, ByRef powerFormat As String, ByRef sampleFormat As String, ByRef boundFormat As String, _
ByRef probabilityFormat As String, ByRef alphaFormat As String, ByRef sizeFormat As String, ByRef timeFormat As String, _
ByRef meanFormat As String, ByRef infoFormat As String, ByRef spendFormat As String, ByRef testAlpha As Double, _
ByRef testBeta As Double, ByRef plotNames() As String, ByRef subjects() As GSSubjectType, ByRef design As GroupSequentialType, _
ByRef meanSettings As GSMeanType, ByRef rulers() As RulerType, ByRef panelForm As PASS_2025.PanelFrm, ByRef header As HeType)
        ' stageTotal and stageCount both end up equal to looks(0).NumStages. The first sizes the
        ' arrays before the looks exist; the second bounds the clone loops and is passed to the
        ' writers.
        Dim stageTotal As Integer
        Dim stage As Integer
        Dim lookStage As Integer
        Dim lookIndex As Integer
        ' futilityBeta is read only in designs 4 to 9. Designs 1 to 3 pass alpha alone to qnz.
        Dim futilityBeta As Double
        Dim startRow As Integer
        Dim result1 As Double
        Dim result2 As Double
        ' tableRows1 is passed to the first knh run and tableRows2 to the second, and each is
        ' printed by the WriteNumericResults call of the same mode. summary1 and summary2 belong
        ' to the first run, summary3 and summary4 to the second.
        Dim tableRows1(,) As Object
        Dim tableRows2(,) As Object
        Dim summary1 As Double
        Dim summary2 As Double
        Dim summary3 As Double
        Dim summary4 As Double
        ' infoSpacing keeps the raw panel value as Object, so the comparisons with 0 and 1 below
        ' are resolved at run time.
        Dim infoSpacing As Object
        Dim spacingError As Integer
        ' plotRulers is used only when plot sections are added near the end.
        Dim plotRulers() As RulerType

        ' stageTotal is the number of looks read from the panel. looks is then sized for indices 0
        ' through stageTotal + 1, which is the upper bound that every clone loop below walks.
        stageTotal = CInt(panel(ConstantTable2.ConstantHashValue(1637)).ValueArray(0))
        ReDim looks(stageTotal + 1)
        ' boundLimit is the magnitude the overlap checks of designs 6 and 9 compare lower bounds
        ' against. It is also handed to every result and report writer.
        boundLimit = ConstantTable2.ConstantKeyValue(20)
        ' Every number format is built from the precision value the caller passed in. precision is
        ' set to 0 only further down, after all formats exist, so moving that reset above these
        ' lines would change every format.
        sizeFormat = TextFormatter.BuildNumberFormat(panel(ConstantTable2.ConstantHashValue(1711)).ValueArray(0), precision)
        boundFormat = TextFormatter.BuildNumberFormat(panel(ConstantTable2.ConstantHashValue(1712)).ValueArray(0), precision)
        infoFormat = TextFormatter.BuildNumberFormat(panel(ConstantTable2.ConstantHashValue(1709)).ValueArray(0), precision)
        meanFormat = TextFormatter.BuildNumberFormat(panel(ConstantTable2.ConstantHashValue(1264)).ValueArray(0), precision)
        sampleFormat = TextFormatter.BuildNumberFormat(panel(ConstantTable2.ConstantHashValue(1713)).ValueArray(0), precision)
        alphaFormat = TextFormatter.BuildNumberFormat(panel(ConstantTable2.ConstantHashValue(1714)).ValueArray(0), precision)
        powerFormat = TextFormatter.BuildNumberFormat(panel(ConstantTable2.ConstantHashValue(1715)).ValueArray(0), precision)
        timeFormat = TextFormatter.BuildNumberFormat(panel(ConstantTable2.ConstantHashValue(1718)).ValueArray(0), precision)
        probabilityFormat = TextFormatter.BuildNumberFormat(panel(ConstantTable2.ConstantHashValue(1716)).ValueArray(0), precision)
        spendFormat = TextFormatter.BuildNumberFormat(panel(ConstantTable2.ConstantHashValue(1717)).ValueArray(0), precision)
        ' VarEstType is fixed at 1, which sends ComputeMaxInformation down its separate-variance
        ' branch instead of the pooled one.
        meanSettings.VarEstType = 1
        meanSettings.CCType = CInt(panel(ConstantTable2.ConstantHashValue(1630)).ValueArray(0))
        meanSettings.ZeroMethod = CInt(panel(ConstantTable2.ConstantHashValue(1986)).ValueArray(0))
        ' The zero value is kept as an absolute number, so a panel entry of -0.5 is stored as 0.5.
        meanSettings.ZeroValue = NumericHelpers.AbsoluteNumber(panel(ConstantTable2.ConstantHashValue(1521)).ValueArray(0))
        boundaryScale = CInt(panel(ConstantTable2.ConstantHashValue(1652)).ValueArray(0))
        ' The panel stores a zero-based design choice. Adding 1 and then remapping turns the first
        ' three choices into codes 1, 4 and 7, and any larger value passes through unchanged.
        ' Every later Select on GSDesign keys on these codes.
        looks(0).GSDesign = CInt(panel(ConstantTable2.ConstantHashValue(1645)).ValueArray(0) + 1)
        Select Case looks(0).GSDesign
            Case 1
                looks(0).GSDesign = 1
            Case 2
                looks(0).GSDesign = 4
            Case 3
                looks(0).GSDesign = 7
        End Select
        iterationCount = CInt(panel(ConstantTable2.ConstantHashValue(1695)).ValueArray(0))
        ' An iteration count below two, such as 0 or 1, is replaced by a table default, so the
        ' result runs always get at least two.
        If iterationCount < 2 Then
            iterationCount = ConstantTable2.ConstantHashValue(541)
        End If
        resultChoice = CInt(panel(ConstantTable2.ConstantHashValue(1699)).ValueArray(0))
        ' These five flags gate the summary, detail, boundary, alpha-spending and beta-spending
        ' reports at the end. Any non-zero value turns a report on.
        summaryReportFlag = CInt(panel(ConstantTable2.ConstantHashValue(1703)).ValueArray(0))
        detailReportFlag = CInt(panel(ConstantTable2.ConstantHashValue(1704)).ValueArray(0))
        boundaryReportFlag = CInt(panel(ConstantTable2.ConstantHashValue(1705)).ValueArray(0))
        alphaReportFlag = CInt(panel(ConstantTable2.ConstantHashValue(1706)).ValueArray(0))
        betaReportFlag = CInt(panel(ConstantTable2.ConstantHashValue(1707)).ValueArray(0))
        ' For each design this sets three things. AlternativeHypo comes from one of two panel
        ' entries plus one, or is 0 for designs 2, 5 and 8. spendingMode is 1 for designs 1, 4 and
        ' 7 and 2 for the rest. meanSettings.AltHypoBasic copies AlternativeHypo only where
        ' spendingMode is 1 and is 0 otherwise.
        Select Case looks(0).GSDesign
            Case 1
                looks(0).AlternativeHypo = CInt(panel(ConstantTable2.ConstantHashValue(670)).ValueArray(0) + 1)
                spendingMode = 1
                meanSettings.AltHypoBasic = looks(0).AlternativeHypo
            Case 2
                looks(0).AlternativeHypo = 0
                spendingMode = 2
                meanSettings.AltHypoBasic = 0
            Case 3
                looks(0).AlternativeHypo = CInt(panel(ConstantTable2.ConstantHashValue(1649)).ValueArray(0) + 1)
                spendingMode = 2
                meanSettings.AltHypoBasic = 0
            Case 4
                looks(0).AlternativeHypo = CInt(panel(ConstantTable2.ConstantHashValue(670)).ValueArray(0) + 1)
                spendingMode = 1
                meanSettings.AltHypoBasic = looks(0).AlternativeHypo
            Case 5
                looks(0).AlternativeHypo = 0
                spendingMode = 2
                meanSettings.AltHypoBasic = 0
            Case 6
                looks(0).AlternativeHypo = CInt(panel(ConstantTable2.ConstantHashValue(1649)).ValueArray(0) + 1)
                spendingMode = 2
                meanSettings.AltHypoBasic = 0
            Case 7
                looks(0).AlternativeHypo = CInt(panel(ConstantTable2.ConstantHashValue(670)).ValueArray(0) + 1)
                spendingMode = 1
                meanSettings.AltHypoBasic = looks(0).AlternativeHypo
            Case 8
                looks(0).AlternativeHypo = 0
                spendingMode = 2
                meanSettings.AltHypoBasic = 0
            Case 9
                looks(0).AlternativeHypo = CInt(panel(ConstantTable2.ConstantHashValue(1649)).ValueArray(0) + 1)
                spendingMode = 2
                meanSettings.AltHypoBasic = 0
        End Select
        ' The hold copy is taken before any clone helper forces AlternativeHypo to 2. Each design
        ' branch below restores from it after solving.
        looks(0).AlternativeHypoHold = looks(0).AlternativeHypo
        ' AlternativeHypo 0 means two sides, and 1 or 2 mean one side. Sides and the displayed
        ' hypothesis text are set together, and a value outside 0 to 2 leaves both unchanged.
        Select Case looks(0).AlternativeHypo
            Case 0
                looks(0).Sides = 2
                looks(0).AltHypoStr = StringTable.GetString(1403879)
            Case 1
                looks(0).Sides = 1
                looks(0).AltHypoStr = StringTable.GetString(1401945)
            Case 2
                looks(0).Sides = 1
                looks(0).AltHypoStr = StringTable.GetString(1402017)
        End Select
        ' Designs 3, 6 and 9 replace the hypothesis text chosen above with one shared string,
        ' whatever AlternativeHypo is.
        Select Case looks(0).GSDesign
            Case 3
                looks(0).AltHypoStr = StringTable.GetString(1402003)
            Case 6
                looks(0).AltHypoStr = StringTable.GetString(1402003)
            Case 9
                looks(0).AltHypoStr = StringTable.GetString(1402003)
        End Select
        With looks(0)
            .Mean1Design = mean1
            .Mean2Design = mean2
            .NoninferiorityMargin = margin
            ' The design difference is mean1 minus mean2, for example 10 - 8 = 2, and the same
            ' value is stored as the data difference.
            .DeltaDesign = .Mean1Design - .Mean2Design
            .DeltaData = .DeltaDesign
            Dim sizeCount1 As Integer = 0
            Dim sizeCount2 As Integer = 0
            Dim sizeValues1(1) As Double
            Dim sizeValues2(1) As Double
            Dim sizeRest1 As String = ""
            Dim sizeRest2 As String = ""
            Dim sizeText1 As String = CStr(panel(ConstantTable2.ConstantHashValue(1987)).ValueArray(0))
            Dim sizeText2 As String = CStr(panel(ConstantTable2.ConstantHashValue(1988)).ValueArray(0))
            DelimitedTextParser.ParseNumbersInRange(sizeText1, StringTable.GetString(1402136), ConstantTable2.ConstantKeyValue(140), ConstantTable2.ConstantKeyValue(141), sizeCount1, _
sizeValues1, sizeRest1)
            DelimitedTextParser.ParseNumbersInRange(sizeText2, StringTable.GetString(1402136), ConstantTable2.ConstantKeyValue(140), ConstantTable2.ConstantKeyValue(141), sizeCount2, _
sizeValues2, sizeRest2)
            ' Exactly one difference entry is kept. Del is sized for NumDels = 1, and index 1
            ' holds the difference with mean1 and mean2 as its first and second moments. Every
            ' boundary copy below reads Del(1), and the numeric report reads Del(deltaIndex) with
            ' deltaIndex fixed at 1.
            .iDelRptId = 1
            .NumDels = 1
            ReDim .Del(.NumDels)
            .Del(1).Delta = .DeltaDesign
            .Del(1).FirstMoment = .Mean1Design
            .Del(1).SecondMoment = .Mean2Design
            .DelDesignFlag = 1
        End With
        looks(0).Delta = looks(0).DeltaDesign
        ' designMean returns mean1 to the caller. The precision reset comes only after the formats
        ' were built from the incoming value.
        designMean = mean1
        precision = 0
        looks(0).NumStages = stageTotal
        ' Each qnz call fills one spending record of looks(0) from a group of panel entries. The
        ' two integer codes match the record passed last: (1,0) with efficacy, (1,1) with harm,
        ' (2,2) with futility-efficacy and (2,3) with futility-harm. Alpha goes to the first two
        ' and futilityBeta to the futility ones. Designs 1 and 2 fill only efficacy and design 3
        ' adds harm. Designs 4, 5, 7 and 8 add futility-efficacy, and 6 and 9 fill all four.
        Select Case looks(0).GSDesign
            Case 1
                BoundaryCalculator.qnz(boundaryScale, 1, 0, panel(ConstantTable2.ConstantHashValue(1656)), panel(ConstantTable2.ConstantHashValue(1658)), panel(ConstantTable2.ConstantHashValue(1660)), panel(ConstantTable2.ConstantHashValue(1662)), alpha, panel(ConstantTable2.ConstantHashValue(1666)), panel(0), _
panel(0), panel(ConstantTable2.ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, _
spendingMode, errorMessage)
            Case 2
                BoundaryCalculator.qnz(boundaryScale, 1, 0, panel(ConstantTable2.ConstantHashValue(1656)), panel(ConstantTable2.ConstantHashValue(1658)), panel(ConstantTable2.ConstantHashValue(1660)), panel(ConstantTable2.ConstantHashValue(1662)), alpha, panel(ConstantTable2.ConstantHashValue(1666)), panel(0), _
panel(0), panel(ConstantTable2.ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, _
spendingMode, errorMessage)
            Case 3
                BoundaryCalculator.qnz(boundaryScale, 1, 0, panel(ConstantTable2.ConstantHashValue(1656)), panel(ConstantTable2.ConstantHashValue(1658)), panel(ConstantTable2.ConstantHashValue(1660)), panel(ConstantTable2.ConstantHashValue(1662)), alpha, panel(ConstantTable2.ConstantHashValue(1666)), panel(0), _
panel(0), panel(ConstantTable2.ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, _
spendingMode, errorMessage)
                BoundaryCalculator.qnz(boundaryScale, 1, 1, panel(ConstantTable2.ConstantHashValue(1668)), panel(ConstantTable2.ConstantHashValue(1669)), panel(ConstantTable2.ConstantHashValue(1670)), panel(ConstantTable2.ConstantHashValue(1671)), alpha, panel(ConstantTable2.ConstantHashValue(1673)), panel(0), _
panel(0), panel(ConstantTable2.ConstantHashValue(1672)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryHarmSpending, _
spendingMode, errorMessage)
            Case 4
                ' futilityBeta comes from the same panel entry that later sets testBeta, so the
                ' futility records and TestBeta share one value.
                futilityBeta = NumericHelpers.GetNumberNormalized(panel(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.qnz(boundaryScale, 1, 0, panel(ConstantTable2.ConstantHashValue(1656)), panel(ConstantTable2.ConstantHashValue(1658)), panel(ConstantTable2.ConstantHashValue(1660)), panel(ConstantTable2.ConstantHashValue(1662)), alpha, panel(ConstantTable2.ConstantHashValue(1666)), panel(0), _
panel(0), panel(ConstantTable2.ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, _
spendingMode, errorMessage)
                BoundaryCalculator.qnz(boundaryScale, 2, 2, panel(ConstantTable2.ConstantHashValue(1676)), panel(ConstantTable2.ConstantHashValue(1678)), panel(ConstantTable2.ConstantHashValue(1679)), panel(ConstantTable2.ConstantHashValue(1680)), futilityBeta, panel(ConstantTable2.ConstantHashValue(1682)), panel(ConstantTable2.ConstantHashValue(1683)), _
panel(ConstantTable2.ConstantHashValue(1692)), panel(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, _
spendingMode, errorMessage)
            Case 5
                futilityBeta = NumericHelpers.GetNumberNormalized(panel(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.qnz(boundaryScale, 1, 0, panel(ConstantTable2.ConstantHashValue(1656)), panel(ConstantTable2.ConstantHashValue(1658)), panel(ConstantTable2.ConstantHashValue(1660)), panel(ConstantTable2.ConstantHashValue(1662)), alpha, panel(ConstantTable2.ConstantHashValue(1666)), panel(0), _
panel(0), panel(ConstantTable2.ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, _
spendingMode, errorMessage)
                BoundaryCalculator.qnz(boundaryScale, 2, 2, panel(ConstantTable2.ConstantHashValue(1676)), panel(ConstantTable2.ConstantHashValue(1678)), panel(ConstantTable2.ConstantHashValue(1679)), panel(ConstantTable2.ConstantHashValue(1680)), futilityBeta, panel(ConstantTable2.ConstantHashValue(1682)), panel(ConstantTable2.ConstantHashValue(1683)), _
panel(ConstantTable2.ConstantHashValue(1692)), panel(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, _
spendingMode, errorMessage)
            Case 6
                futilityBeta = NumericHelpers.GetNumberNormalized(panel(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.qnz(boundaryScale, 1, 0, panel(ConstantTable2.ConstantHashValue(1656)), panel(ConstantTable2.ConstantHashValue(1658)), panel(ConstantTable2.ConstantHashValue(1660)), panel(ConstantTable2.ConstantHashValue(1662)), alpha, panel(ConstantTable2.ConstantHashValue(1666)), panel(0), _
panel(0), panel(ConstantTable2.ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, _
spendingMode, errorMessage)
                BoundaryCalculator.qnz(boundaryScale, 1, 1, panel(ConstantTable2.ConstantHashValue(1668)), panel(ConstantTable2.ConstantHashValue(1669)), panel(ConstantTable2.ConstantHashValue(1670)), panel(ConstantTable2.ConstantHashValue(1671)), alpha, panel(ConstantTable2.ConstantHashValue(1673)), panel(0), _
panel(0), panel(ConstantTable2.ConstantHashValue(1672)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryHarmSpending, _
spendingMode, errorMessage)
                BoundaryCalculator.qnz(boundaryScale, 2, 2, panel(ConstantTable2.ConstantHashValue(1676)), panel(ConstantTable2.ConstantHashValue(1678)), panel(ConstantTable2.ConstantHashValue(1679)), panel(ConstantTable2.ConstantHashValue(1680)), futilityBeta, panel(ConstantTable2.ConstantHashValue(1682)), panel(ConstantTable2.ConstantHashValue(1683)), _
panel(ConstantTable2.ConstantHashValue(1692)), panel(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, _
spendingMode, errorMessage)
                BoundaryCalculator.qnz(boundaryScale, 2, 3, panel(ConstantTable2.ConstantHashValue(1685)), panel(ConstantTable2.ConstantHashValue(1686)), panel(ConstantTable2.ConstantHashValue(1687)), panel(ConstantTable2.ConstantHashValue(1688)), futilityBeta, panel(ConstantTable2.ConstantHashValue(1690)), panel(ConstantTable2.ConstantHashValue(1691)), _
panel(ConstantTable2.ConstantHashValue(1692)), panel(ConstantTable2.ConstantHashValue(1689)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityHarmSpending, _
spendingMode, errorMessage)
            Case 7
                futilityBeta = NumericHelpers.GetNumberNormalized(panel(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.qnz(boundaryScale, 1, 0, panel(ConstantTable2.ConstantHashValue(1656)), panel(ConstantTable2.ConstantHashValue(1658)), panel(ConstantTable2.ConstantHashValue(1660)), panel(ConstantTable2.ConstantHashValue(1662)), alpha, panel(ConstantTable2.ConstantHashValue(1666)), panel(0), _
panel(0), panel(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, _
spendingMode, errorMessage)
                BoundaryCalculator.qnz(boundaryScale, 2, 2, panel(ConstantTable2.ConstantHashValue(1676)), panel(ConstantTable2.ConstantHashValue(1678)), panel(ConstantTable2.ConstantHashValue(1679)), panel(ConstantTable2.ConstantHashValue(1680)), futilityBeta, panel(ConstantTable2.ConstantHashValue(1682)), panel(ConstantTable2.ConstantHashValue(1683)), _
panel(ConstantTable2.ConstantHashValue(1692)), panel(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, _
spendingMode, errorMessage)
            Case 8
                futilityBeta = NumericHelpers.GetNumberNormalized(panel(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.qnz(boundaryScale, 1, 0, panel(ConstantTable2.ConstantHashValue(1656)), panel(ConstantTable2.ConstantHashValue(1658)), panel(ConstantTable2.ConstantHashValue(1660)), panel(ConstantTable2.ConstantHashValue(1662)), alpha, panel(ConstantTable2.ConstantHashValue(1666)), panel(0), _
panel(0), panel(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, _
spendingMode, errorMessage)
                BoundaryCalculator.qnz(boundaryScale, 2, 2, panel(ConstantTable2.ConstantHashValue(1676)), panel(ConstantTable2.ConstantHashValue(1678)), panel(ConstantTable2.ConstantHashValue(1679)), panel(ConstantTable2.ConstantHashValue(1680)), futilityBeta, panel(ConstantTable2.ConstantHashValue(1682)), panel(ConstantTable2.ConstantHashValue(1683)), _
panel(ConstantTable2.ConstantHashValue(1692)), panel(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, _
spendingMode, errorMessage)
            Case 9
                futilityBeta = NumericHelpers.GetNumberNormalized(panel(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.qnz(boundaryScale, 1, 0, panel(ConstantTable2.ConstantHashValue(1656)), panel(ConstantTable2.ConstantHashValue(1658)), panel(ConstantTable2.ConstantHashValue(1660)), panel(ConstantTable2.ConstantHashValue(1662)), alpha, panel(ConstantTable2.ConstantHashValue(1666)), panel(0), _
panel(0), panel(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, _
spendingMode, errorMessage)
                BoundaryCalculator.qnz(boundaryScale, 1, 1, panel(ConstantTable2.ConstantHashValue(1668)), panel(ConstantTable2.ConstantHashValue(1669)), panel(ConstantTable2.ConstantHashValue(1670)), panel(ConstantTable2.ConstantHashValue(1671)), alpha, panel(ConstantTable2.ConstantHashValue(1673)), panel(0), _
panel(0), panel(ConstantTable2.ConstantHashValue(1689)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryHarmSpending, _
spendingMode, errorMessage)
                BoundaryCalculator.qnz(boundaryScale, 2, 2, panel(ConstantTable2.ConstantHashValue(1676)), panel(ConstantTable2.ConstantHashValue(1678)), panel(ConstantTable2.ConstantHashValue(1679)), panel(ConstantTable2.ConstantHashValue(1680)), futilityBeta, panel(ConstantTable2.ConstantHashValue(1682)), panel(ConstantTable2.ConstantHashValue(1683)), _
panel(ConstantTable2.ConstantHashValue(1692)), panel(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, _
spendingMode, errorMessage)
                BoundaryCalculator.qnz(boundaryScale, 2, 3, panel(ConstantTable2.ConstantHashValue(1685)), panel(ConstantTable2.ConstantHashValue(1686)), panel(ConstantTable2.ConstantHashValue(1687)), panel(ConstantTable2.ConstantHashValue(1688)), futilityBeta, panel(ConstantTable2.ConstantHashValue(1690)), panel(ConstantTable2.ConstantHashValue(1691)), _
panel(ConstantTable2.ConstantHashValue(1692)), panel(ConstantTable2.ConstantHashValue(1689)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityHarmSpending, _
spendingMode, errorMessage)
        End Select
        ' Any non-empty message left by the qnz calls ends the run here, before the per-stage
        ' arrays are sized or any report is written.
        If errorMessage > "" Then
            Exit Sub
        End If
        With looks(0)
            ' FuncID is read again from the panel and FuncParm is cleared. Only functions 0 and 6
            ' take a parameter, each from its own panel entry, and that parameter is built into
            ' the display name between two fixed strings.
            .BoundaryEfficacySpending.FuncID = CInt(panel(ConstantTable2.ConstantHashValue(1656)).ValueArray(0))
            .BoundaryEfficacySpending.FuncParm = 0
            Select Case .BoundaryEfficacySpending.FuncID
                Case 0
                    .BoundaryEfficacySpending.FuncParm = NumericHelpers.GetNumberNormalized(panel(ConstantTable2.ConstantHashValue(1658)).ValueArray(0))
                Case 6
                    .BoundaryEfficacySpending.FuncParm = NumericHelpers.GetNumberNormalized(panel(ConstantTable2.ConstantHashValue(1660)).ValueArray(0))
            End Select
            ' FuncID 7, or any value not listed, leaves Name as it was.
            Select Case .BoundaryEfficacySpending.FuncID
                Case 3
                    .BoundaryEfficacySpending.Name = StringTable.GetString(1402238)
                Case 4
                    .BoundaryEfficacySpending.Name = StringTable.GetString(1402213)
                Case 5
                    .BoundaryEfficacySpending.Name = StringTable.GetString(1402288)
                Case 6
                    .BoundaryEfficacySpending.Name = StringTable.GetString(1406286) & .BoundaryEfficacySpending.FuncParm.ToString & StringTable.GetString(1406345)
                Case 0
                    .BoundaryEfficacySpending.Name = StringTable.GetString(1406343) & .BoundaryEfficacySpending.FuncParm.ToString & StringTable.GetString(1406345)
                Case 1
                    .BoundaryEfficacySpending.Name = StringTable.GetString(1406424)
                Case 2
                    .BoundaryEfficacySpending.Name = StringTable.GetString(1398966)
                Case 7
            End Select
            ' CInt rounds halves to the even integer, so a normalized 2.5 gives InitialK 2.
            .InitialK = CInt(NumericHelpers.GetNumberNormalized(panel(ConstantTable2.ConstantHashValue(1989)).ValueArray(0)))
        End With
        ' testAlpha keeps the alpha passed in, and testBeta is the same normalized panel value
        ' used as futilityBeta.
        testAlpha = alpha
        testBeta = NumericHelpers.GetNumberNormalized(panel(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
        With looks(0)
            ' TestAlpha and TestBeta each get a Hold twin. The clone helpers rewrite TestAlpha,
            ' either dividing it by the side count or replacing it with TestBeta, and every design
            ' branch copies the Hold values back.
            .TestAlpha = testAlpha
            .TestAlphaHold = testAlpha
            .TestBeta = testBeta
            .TestBetaHold = testBeta
            ' All per-stage arrays run from 0 to stageTotal. Slot 0 holds the full-study value and
            ' slots 1 to stageTotal hold the per-look values.
            ReDim .Sig1K(stageTotal)
            ReDim .Sig2K(stageTotal)
            ReDim .Sig1Stg(stageTotal)
            ReDim .Sig2Stg(stageTotal)
            ReDim .Sig1KIn(stageTotal)
            ReDim .Sig2KIn(stageTotal)
            ReDim .Sig1StgIn(stageTotal)
            ReDim .Sig2StgIn(stageTotal)
            ReDim .Sample1Size(stageTotal)
            ReDim .Sample2Size(stageTotal)
            ReDim .N1In(stageTotal)
            ReDim .N2In(stageTotal)
            ' Slot 0 and the last slot both start at the full sample size.
            ' ComputeInformationLevels later rewrites slots 1 to NumStages, so the last slot
            ' becomes the full size times the last proportion.
            .Sample1Size(0) = sampleSize1
            .Sample2Size(0) = sampleSize2
            .Sample1Size(stageTotal) = .Sample1Size(0)
            .Sample2Size(stageTotal) = .Sample2Size(0)
            ' AllocateArrays is called before meanSettings.Sigma1(0) and Sigma2(0) are written,
            ' and that order should be kept when moving these lines.
            meanSettings.AllocateArrays()
            .Sig1K(0) = sigma1
            .Sig2K(0) = sigma2
            meanSettings.Sigma1(0) = sigma1
            meanSettings.Sigma2(0) = sigma2
            ' InfoVal is sized here and again inside ComputeInformationLevels, so only
            ' InfoPropsAct from this pair keeps its allocation.
            ReDim .InfoVal(stageTotal)
            ReDim .InfoPropsAct(stageTotal)
        End With
        ' Spacing 0 gives equal proportions: 4 stages give 0.25, 0.5 and 0.75, with the last slot
        ' set separately. Spacing 1 parses a user list through NormalizeValues. Any other value
        ' leaves InfoPropsAct at the zeros from its ReDim.
        infoSpacing = panel(ConstantTable2.ConstantHashValue(1639)).ValueArray(0)
        If infoSpacing = 0 Then
            For stage = 1 To stageTotal - 1
                looks(0).InfoPropsAct(stage) = stage / stageTotal
            Next stage
            ' The loop stops one stage short, and the last look is given exactly full information
            ' here.
            looks(0).InfoPropsAct(stageTotal) = 1
        ElseIf infoSpacing = 1 Then
            ' spacingError is cleared before the call because only codes 1, 2 and 3 are checked
            ' after it. Each code maps to its own message and ends the run.
            spacingError = 0
            BoundaryCalculator.NormalizeValues(stageTotal, Trim(CStr(panel(ConstantTable2.ConstantHashValue(1641)).ValueArray(0))), looks(0).InfoPropsAct, spacingError)
            If spacingError = 1 Then
                errorMessage = StringTable.GetString(1399067)
                Exit Sub
            End If
            If spacingError = 2 Then
                errorMessage = StringTable.GetString(1399172)
                Exit Sub
            End If
            If spacingError = 3 Then
                errorMessage = StringTable.GetString(1399251)
                Exit Sub
            End If
        End If
        ' Only one scenario runs. firstScenario and lastScenario are both 0, so every scenario
        ' loop below touches looks(0) alone.
        stageCount = looks(0).NumStages
        firstScenario = 0
        lastScenario = firstScenario
        ' Information levels are computed on looks(0) first. CopyLookSettings then hands design,
        ' stage counts, hypothesis, sides, alpha, beta and the four spending functions to looks(1)
        ' through looks(NumStages). It does not copy sample or information arrays.
        ComputeInformationLevels(looks(0), meanSettings.VarEstType)
        For stage = 1 To looks(0).NumStages
            CopyLookSettings(looks(0), looks(stage))
        Next stage
        For scenario = 0 To lastScenario
            With looks(scenario)
                ' The nominal-level and lower-bound arrays of all four spending records are sized
                ' 0 to NumStages, so every design branch can write any stage index.
                ReDim .BoundaryEfficacySpending.NominalLevel(.NumStages)
                ReDim .BoundaryEfficacySpending.LowBoundZ(.NumStages)
                ReDim .BoundaryHarmSpending.NominalLevel(.NumStages)
                ReDim .BoundaryHarmSpending.LowBoundZ(.NumStages)
                ReDim .BoundaryFutilityEfficacySpending.NominalLevel(.NumStages)
                ReDim .BoundaryFutilityEfficacySpending.LowBoundZ(.NumStages)
                ReDim .BoundaryFutilityHarmSpending.NominalLevel(.NumStages)
                ReDim .BoundaryFutilityHarmSpending.LowBoundZ(.NumStages)
            End With
        Next scenario
        ' Each branch solves boundaries on copies and writes the results into looks. Designs 1 and
        ' 2 clone the whole array, let BuildStageBoundaries change the copy, and clone it back.
        ' The other designs make one clone per spending role with a CopyLooksFor helper, solve,
        ' and keep only the efficacy clones as the new looks.
        Select Case looks(0).GSDesign
            Case 1
                Dim workLooks(stageCount + 1) As LookType
                ' Indices 0 to stageCount + 1 are copied, which matches the size looks was given
                ' at the top.
                CopyLookArray(stageCount + 1, 1, looks, workLooks)
                BoundaryCalculator.BuildStageBoundaries(workLooks, panelForm)
                CopyLookArray(stageCount + 1, 1, workLooks, looks)
                For scenario = 0 To lastScenario
                    With looks(scenario)
                        For stage = 1 To .NumStages
                            ' Design 1 copies bounds and nominal alpha straight from Del(1),
                            ' starting at stage 1.
                            .BoundaryEfficacySpending.LowBoundZ(stage) = .Del(1).EffectiveBoundLow(stage)
                            .BoundaryEfficacySpending.HighBoundZ(stage) = .Del(1).EffectiveBoundUp(stage)
                            .BoundaryEfficacySpending.NominalLevel(stage) = .Del(1).AlphaNom(stage)
                        Next stage
                    End With
                Next scenario
            Case 2
                Dim workLooks(stageCount + 1) As LookType
                CopyLookArray(stageCount + 1, 1, looks, workLooks)
                BoundaryCalculator.BuildStageBoundaries(workLooks, panelForm)
                CopyLookArray(stageCount + 1, 1, workLooks, looks)
                For scenario = 0 To lastScenario
                    With looks(scenario)
                        ' Design 2 starts at stage 0 and gives the harm record the same lower
                        ' bound as efficacy. It halves AlphaNom for the nominal level, so 0.05
                        ' becomes 0.025, and then derives cumulative spending at each stage into
                        ' the same record.
                        For stage = 0 To .NumStages
                            .BoundaryEfficacySpending.LowBoundZ(stage) = .Del(1).EffectiveBoundLow(stage)
                            .BoundaryHarmSpending.LowBoundZ(stage) = .Del(1).EffectiveBoundLow(stage)
                            .BoundaryEfficacySpending.HighBoundZ(stage) = .Del(1).EffectiveBoundUp(stage)
                            .BoundaryEfficacySpending.NominalLevel(stage) = .Del(1).AlphaNom(stage) / 2
                            BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, .BoundaryEfficacySpending, .BoundaryEfficacySpending)
                        Next stage
                    End With
                Next scenario
            Case 3
                ' Design 3 solves efficacy and harm separately. Each clone is one-sided with
                ' TestAlpha divided by 2, and CopyLooksForHarm puts the harm function in the
                ' efficacy slot, so BuildStageBoundaries solves it through the same path.
                Dim effLooks(stageCount + 1) As LookType
                Dim harmLooks(stageCount + 1) As LookType
                CopyLooksForEfficacy(stageCount + 1, 2, looks, effLooks)
                CopyLooksForHarm(stageCount + 1, 2, looks, harmLooks)
                BoundaryCalculator.BuildStageBoundaries(effLooks, panelForm)
                BoundaryCalculator.BuildStageBoundaries(harmLooks, panelForm)
                ' looks is rebuilt from the efficacy clones. The hypothesis, alpha and beta
                ' changed by the helper are restored from the Hold fields, and Sides is set to 2
                ' for this two-sided design.
                For lookIndex = 0 To stageCount + 1
                    looks(lookIndex) = CType(effLooks(lookIndex).Clone, LookType)
                    looks(lookIndex).AlternativeHypo = looks(lookIndex).AlternativeHypoHold
                    looks(lookIndex).TestAlpha = looks(lookIndex).TestAlphaHold
                    looks(lookIndex).TestBeta = looks(lookIndex).TestBetaHold
                    looks(lookIndex).Sides = 2
                Next lookIndex
                For scenario = 0 To lastScenario
                    With looks(scenario)
                        For stage = 1 To .NumStages
                            ' TestDirection decides which side each solved upper bound lands on.
                            ' With direction 0 the efficacy bound goes to the lower side, negated
                            ' only when boundaryScale is 0, and harm takes the upper side.
                            ' Direction 1 is the mirror. In both directions SumSpending gets the
                            ' upper-side record first and writes the total into the efficacy
                            ' record.
                            Select Case .BoundaryEfficacySpending.TestDirection
                                Case 0
                                    If boundaryScale = 0 Then
                                        .BoundaryEfficacySpending.LowBoundZ(stage) = -effLooks(scenario).Del(1).EffectiveBoundUp(stage)
                                    Else
                                        .BoundaryEfficacySpending.LowBoundZ(stage) = effLooks(scenario).Del(1).EffectiveBoundUp(stage)
                                    End If
                                    .BoundaryHarmSpending.HighBoundZ(stage) = harmLooks(scenario).Del(1).EffectiveBoundUp(stage)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, effLooks(scenario).BoundaryEfficacySpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, harmLooks(scenario).BoundaryEfficacySpending, .BoundaryHarmSpending)
                                    BoundaryCalculator.SumSpending(stage, .BoundaryHarmSpending, .BoundaryEfficacySpending, .BoundaryEfficacySpending)
                                Case 1
                                    .BoundaryEfficacySpending.HighBoundZ(stage) = effLooks(scenario).Del(1).EffectiveBoundUp(stage)
                                    If boundaryScale = 0 Then
                                        .BoundaryHarmSpending.LowBoundZ(stage) = -harmLooks(scenario).Del(1).EffectiveBoundUp(stage)
                                    Else
                                        .BoundaryHarmSpending.LowBoundZ(stage) = harmLooks(scenario).Del(1).EffectiveBoundUp(stage)
                                    End If
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, effLooks(scenario).BoundaryEfficacySpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, harmLooks(scenario).BoundaryEfficacySpending, .BoundaryHarmSpending)
                                    BoundaryCalculator.SumSpending(stage, .BoundaryEfficacySpending, .BoundaryHarmSpending, .BoundaryEfficacySpending)
                            End Select
                            ' Design 3 takes nominal levels straight from each side's AlphaNom,
                            ' rather than from StandardNormalCdf of the stored bounds as designs 4,
                            ' 6, 7 and 9 do.
                            .BoundaryEfficacySpending.NominalLevel(stage) = effLooks(scenario).Del(1).AlphaNom(stage)
                            .BoundaryHarmSpending.NominalLevel(stage) = harmLooks(scenario).Del(1).AlphaNom(stage)
                        Next stage
                    End With
                Next scenario
            Case 4
                ' Design 4 pairs efficacy with futility on one side. The futility clones take
                ' TestBeta as their alpha, and sideCount 1 leaves both values undivided.
                Dim effLooks(stageCount + 1) As LookType
                Dim futEffLooks(stageCount + 1) As LookType
                CopyLooksForEfficacy(stageCount + 1, 1, looks, effLooks)
                CopyLooksForFutility(stageCount + 1, 1, looks, futEffLooks)
                ' addedLooks is sized by stage count and zeroed before the spending routine reads
                ' it. Only addedLooks(scenario) is ever raised, and scenario is 0 here.
                ReDim addedLooks(looks(0).NumStages)
                For lookStage = 0 To looks(0).NumStages
                    addedLooks(lookStage) = 0
                Next lookStage
                ' Side code 1 is passed once. Afterwards the bounds are read from effLooks only,
                ' and futEffLooks is read for its cumulative spending.
                BoundaryCalculator.ComputeSpendingTables(1, effLooks, futEffLooks, addedLooks, panelForm)
                For lookIndex = 0 To stageCount + 1
                    looks(lookIndex) = CType(effLooks(lookIndex).Clone, LookType)
                    looks(lookIndex).AlternativeHypo = looks(lookIndex).AlternativeHypoHold
                    looks(lookIndex).TestAlpha = looks(lookIndex).TestAlphaHold
                    looks(lookIndex).TestBeta = looks(lookIndex).TestBetaHold
                    ' Design 4 is reported as one-sided, so Sides is 1 after the Hold values are
                    ' restored.
                    looks(lookIndex).Sides = 1
                Next lookIndex
                For scenario = 0 To lastScenario
                    With looks(scenario)
                        For stage = 1 To .NumStages
                            Select Case .BoundaryEfficacySpending.TestDirection
                                Case 0
                                    ' For TestDirection 0 the solved bounds are negated onto the
                                    ' mirrored side. A lower bound's nominal level is
                                    ' StandardNormalCdf of it; an upper bound's level is the
                                    ' complement, as in the case below.
                                    .BoundaryEfficacySpending.LowBoundZ(stage) = -effLooks(scenario).Del(1).EffectiveBoundUp(stage)
                                    .BoundaryFutilityEfficacySpending.HighBoundZ(stage) = -effLooks(scenario).Del(1).EffectiveBoundLow(stage)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, effLooks(scenario).BoundaryEfficacySpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futEffLooks(scenario).BoundaryEfficacySpending, .BoundaryFutilityEfficacySpending)
                                    .BoundaryEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(.BoundaryEfficacySpending.LowBoundZ(stage))
                                    .BoundaryFutilityEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(.BoundaryFutilityEfficacySpending.HighBoundZ(stage))
                                Case 1
                                    .BoundaryEfficacySpending.HighBoundZ(stage) = effLooks(scenario).Del(1).EffectiveBoundUp(stage)
                                    ' In direction 1 the bounds keep their sign, with efficacy
                                    ' above and futility below, and both levels are upper-tail
                                    ' probabilities. A bound of 1.96 gives 1 - 0.975 = 0.025.
                                    .BoundaryFutilityEfficacySpending.LowBoundZ(stage) = effLooks(scenario).Del(1).EffectiveBoundLow(stage)
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, effLooks(scenario).BoundaryEfficacySpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futEffLooks(scenario).BoundaryEfficacySpending, .BoundaryFutilityEfficacySpending)
                                    .BoundaryEfficacySpending.NominalLevel(stage) = 1 - ApproximationMath.StandardNormalCdf(.BoundaryEfficacySpending.HighBoundZ(stage))
                                    .BoundaryFutilityEfficacySpending.NominalLevel(stage) = 1 - ApproximationMath.StandardNormalCdf(.BoundaryFutilityEfficacySpending.LowBoundZ(stage))
                            End Select
                        Next stage
                    End With
                Next scenario
            Case 5
                ' Design 5 is two-sided with futility, so both clone sets are built with sideCount
                ' 2. Alpha 0.05 and beta 0.2 become 0.025 and 0.1.
                Dim effLooks(stageCount + 1) As LookType
                Dim futEffLooks(stageCount + 1) As LookType
                CopyLooksForEfficacy(stageCount + 1, 2, looks, effLooks)
                CopyLooksForFutility(stageCount + 1, 2, looks, futEffLooks)
                ReDim addedLooks(looks(0).NumStages)
                For lookStage = 0 To looks(0).NumStages
                    addedLooks(lookStage) = 0
                Next lookStage
                ' When overlap is not kept, the tables are recomputed after each interim stage
                ' whose futility lower bound is still negative, and addedLooks(scenario) rises by
                ' one each time. The next stage is checked with the new bounds, and the loop stops
                ' at the first non-negative bound. With -0.4 at stage 1 and 0.3 at stage 2, one
                ' extra computation runs and addedLooks(0) ends at 1. The last stage is never
                ' checked.
                If futEffLooks(0).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    BoundaryCalculator.ComputeSpendingTables(1, effLooks, futEffLooks, addedLooks, panelForm)
                    For scenario = 0 To lastScenario
                        For lookStage = 1 To looks(0).NumStages - 1
                            If effLooks(scenario).Del(1).EffectiveBoundLow(lookStage) < 0 Then
                                addedLooks(scenario) += 1
                                BoundaryCalculator.ComputeSpendingTables(1, effLooks, futEffLooks, addedLooks, panelForm)
                            Else
                                Exit For
                            End If
                        Next lookStage
                    Next scenario
                Else
                    ' With overlap kept, the tables are computed once and addedLooks stays all
                    ' zero.
                    BoundaryCalculator.ComputeSpendingTables(1, effLooks, futEffLooks, addedLooks, panelForm)
                End If
                For lookIndex = 0 To stageCount + 1
                    looks(lookIndex) = CType(effLooks(lookIndex).Clone, LookType)
                    looks(lookIndex).AlternativeHypo = looks(lookIndex).AlternativeHypoHold
                    looks(lookIndex).TestAlpha = looks(lookIndex).TestAlphaHold
                    looks(lookIndex).TestBeta = looks(lookIndex).TestBetaHold
                    looks(lookIndex).Sides = 2
                Next lookIndex
                ' Design 5 is symmetric: harm and futility-harm bounds are the negated efficacy
                ' and futility bounds, so no harm clones are solved.
                For scenario = 0 To lastScenario
                    With looks(scenario)
                        For stage = 1 To .NumStages
                            .BoundaryEfficacySpending.HighBoundZ(stage) = effLooks(scenario).Del(1).EffectiveBoundUp(stage)
                            .BoundaryFutilityEfficacySpending.LowBoundZ(stage) = effLooks(scenario).Del(1).EffectiveBoundLow(stage)
                            .BoundaryHarmSpending.LowBoundZ(stage) = -effLooks(scenario).Del(1).EffectiveBoundUp(stage)
                            .BoundaryFutilityHarmSpending.HighBoundZ(stage) = -effLooks(scenario).Del(1).EffectiveBoundLow(stage)
                            ' Cumulative spending is derived from each clone's record into the
                            ' matching looks record, rather than copied from one side as the
                            ' one-sided designs do.
                            BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, effLooks(scenario).BoundaryEfficacySpending, .BoundaryEfficacySpending)
                            BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, futEffLooks(scenario).BoundaryEfficacySpending, .BoundaryFutilityEfficacySpending)
                            ' The efficacy level is AlphaNom as solved on the halved alpha, so it
                            ' is a per-side level.
                            .BoundaryEfficacySpending.NominalLevel(stage) = effLooks(scenario).Del(1).AlphaNom(stage)
                            ' The futility level is 1 minus StandardNormalCdf of the raw lower
                            ' bound.
                            .BoundaryFutilityEfficacySpending.NominalLevel(stage) = 1 - ApproximationMath.StandardNormalCdf(effLooks(scenario).Del(1).EffectiveBoundLow(stage))
                        Next stage
                    End With
                Next scenario
            Case 6
                ' Design 6 solves four roles. Efficacy and futility use side code 1, harm and
                ' futility-harm use side code 2, and all four are built with alpha and beta
                ' divided by 2.
                Dim effLooks(stageCount + 1) As LookType
                Dim futEffLooks(stageCount + 1) As LookType
                Dim harmLooks(stageCount + 1) As LookType
                Dim futHarmLooks(stageCount + 1) As LookType
                CopyLooksForEfficacy(stageCount + 1, 2, looks, effLooks)
                CopyLooksForFutility(stageCount + 1, 2, looks, futEffLooks)
                CopyLooksForHarm(stageCount + 1, 2, looks, harmLooks)
                CopyLooksForFutilityHarm(stageCount + 1, 2, looks, futHarmLooks)
                ReDim addedLooks(looks(0).NumStages)
                For lookStage = 0 To looks(0).NumStages
                    addedLooks(lookStage) = 0
                Next lookStage
                If futEffLooks(0).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    BoundaryCalculator.ComputeSpendingTables(1, effLooks, futEffLooks, addedLooks, panelForm)
                    BoundaryCalculator.ComputeSpendingTables(2, harmLooks, futHarmLooks, addedLooks, panelForm)
                    For scenario = 0 To lastScenario
                        For lookStage = 1 To looks(0).NumStages - 1
                            Select Case looks(scenario).BoundaryEfficacySpending.TestDirection
                                Case 0
                                    ' An extra look is added only while both lower bounds are
                                    ' finite, meaning their magnitude is not boundLimit, and the
                                    ' efficacy and harm futility regions cross. In direction 0
                                    ' that means the negated efficacy lower bound exceeds the harm
                                    ' lower bound, for example -(-0.5) = 0.5 > 0.2. Both tables
                                    ' are recomputed together so they use the same addedLooks
                                    ' count.
                                    If Math.Abs(effLooks(scenario).Del(1).EffectiveBoundLow(lookStage)) <> boundLimit And Math.Abs(harmLooks(scenario).Del(1).EffectiveBoundLow(lookStage)) <> boundLimit And -effLooks(scenario).Del(1).EffectiveBoundLow(lookStage) > harmLooks(scenario).Del(1).EffectiveBoundLow(lookStage) Then
                                        addedLooks(scenario) += 1
                                        BoundaryCalculator.ComputeSpendingTables(1, effLooks, futEffLooks, addedLooks, panelForm)
                                        BoundaryCalculator.ComputeSpendingTables(2, harmLooks, futHarmLooks, addedLooks, panelForm)
                                    Else
                                        Exit For
                                    End If
                                Case 1
                                    ' Direction 1 is the mirror test: the efficacy lower bound
                                    ' lies below the negated harm lower bound.
                                    If Math.Abs(effLooks(scenario).Del(1).EffectiveBoundLow(lookStage)) <> boundLimit And Math.Abs(harmLooks(scenario).Del(1).EffectiveBoundLow(lookStage)) <> boundLimit And effLooks(scenario).Del(1).EffectiveBoundLow(lookStage) < -harmLooks(scenario).Del(1).EffectiveBoundLow(lookStage) Then
                                        addedLooks(scenario) += 1
                                        BoundaryCalculator.ComputeSpendingTables(1, effLooks, futEffLooks, addedLooks, panelForm)
                                        BoundaryCalculator.ComputeSpendingTables(2, harmLooks, futHarmLooks, addedLooks, panelForm)
                                    Else
                                        Exit For
                                    End If
                            End Select
                        Next lookStage
                    Next scenario
                Else
                    ' With overlap kept, each side's table is computed once with no added looks.
                    BoundaryCalculator.ComputeSpendingTables(1, effLooks, futEffLooks, addedLooks, panelForm)
                    BoundaryCalculator.ComputeSpendingTables(2, harmLooks, futHarmLooks, addedLooks, panelForm)
                End If
                For lookIndex = 0 To stageCount + 1
                    looks(lookIndex) = CType(effLooks(lookIndex).Clone, LookType)
                    looks(lookIndex).AlternativeHypo = looks(lookIndex).AlternativeHypoHold
                    looks(lookIndex).TestAlpha = looks(lookIndex).TestAlphaHold
                    looks(lookIndex).TestBeta = looks(lookIndex).TestBetaHold
                    ' Design 6 is reported with Sides 1 even though it solves both efficacy and
                    ' harm.
                    looks(lookIndex).Sides = 1
                Next lookIndex
                ' In direction 0, efficacy and its futility take the lower side and harm takes the
                ' upper side; direction 1 reverses this. Each pair of SumSpending calls totals
                ' both sides into the efficacy and futility-efficacy records. In direction 0 the
                ' efficacy-role levels use StandardNormalCdf of their bound and the harm-role
                ' levels use its complement, and direction 1 swaps which pair takes the
                ' complement. For example -1.96 gives 0.025.
                For scenario = 0 To lastScenario
                    With looks(scenario)
                        For stage = 1 To .NumStages
                            Select Case .BoundaryEfficacySpending.TestDirection
                                Case 0
                                    .BoundaryEfficacySpending.LowBoundZ(stage) = -effLooks(scenario).Del(1).EffectiveBoundUp(stage)
                                    .BoundaryFutilityEfficacySpending.HighBoundZ(stage) = -effLooks(scenario).Del(1).EffectiveBoundLow(stage)
                                    .BoundaryHarmSpending.HighBoundZ(stage) = harmLooks(scenario).Del(1).EffectiveBoundUp(stage)
                                    .BoundaryFutilityHarmSpending.LowBoundZ(stage) = harmLooks(scenario).Del(1).EffectiveBoundLow(stage)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, effLooks(scenario).BoundaryEfficacySpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futEffLooks(scenario).BoundaryEfficacySpending, .BoundaryFutilityEfficacySpending)
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, harmLooks(scenario).BoundaryEfficacySpending, .BoundaryHarmSpending)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futHarmLooks(scenario).BoundaryEfficacySpending, .BoundaryFutilityHarmSpending)
                                    BoundaryCalculator.SumSpending(stage, .BoundaryHarmSpending, .BoundaryEfficacySpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.SumSpending(stage, .BoundaryFutilityEfficacySpending, .BoundaryFutilityHarmSpending, .BoundaryFutilityEfficacySpending)
                                    .BoundaryEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(.BoundaryEfficacySpending.LowBoundZ(stage))
                                    .BoundaryFutilityEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(.BoundaryFutilityEfficacySpending.HighBoundZ(stage))
                                    .BoundaryHarmSpending.NominalLevel(stage) = 1 - ApproximationMath.StandardNormalCdf(.BoundaryHarmSpending.HighBoundZ(stage))
                                    .BoundaryFutilityHarmSpending.NominalLevel(stage) = 1 - ApproximationMath.StandardNormalCdf(.BoundaryFutilityHarmSpending.LowBoundZ(stage))
                                Case 1
                                    .BoundaryEfficacySpending.HighBoundZ(stage) = effLooks(scenario).Del(1).EffectiveBoundUp(stage)
                                    .BoundaryFutilityEfficacySpending.LowBoundZ(stage) = effLooks(scenario).Del(1).EffectiveBoundLow(stage)
                                    .BoundaryHarmSpending.LowBoundZ(stage) = -harmLooks(scenario).Del(1).EffectiveBoundUp(stage)
                                    .BoundaryFutilityHarmSpending.HighBoundZ(stage) = -harmLooks(scenario).Del(1).EffectiveBoundLow(stage)
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, effLooks(scenario).BoundaryEfficacySpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futEffLooks(scenario).BoundaryEfficacySpending, .BoundaryFutilityEfficacySpending)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, harmLooks(scenario).BoundaryEfficacySpending, .BoundaryHarmSpending)
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futHarmLooks(scenario).BoundaryEfficacySpending, .BoundaryFutilityHarmSpending)
                                    BoundaryCalculator.SumSpending(stage, .BoundaryEfficacySpending, .BoundaryHarmSpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.SumSpending(stage, .BoundaryFutilityHarmSpending, .BoundaryFutilityEfficacySpending, .BoundaryFutilityEfficacySpending)
                                    .BoundaryEfficacySpending.NominalLevel(stage) = 1 - ApproximationMath.StandardNormalCdf(.BoundaryEfficacySpending.HighBoundZ(stage))
                                    .BoundaryFutilityEfficacySpending.NominalLevel(stage) = 1 - ApproximationMath.StandardNormalCdf(.BoundaryFutilityEfficacySpending.LowBoundZ(stage))
                                    .BoundaryHarmSpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(.BoundaryHarmSpending.LowBoundZ(stage))
                                    .BoundaryFutilityHarmSpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(.BoundaryFutilityHarmSpending.HighBoundZ(stage))
                            End Select
                        Next stage
                    End With
                Next scenario
            Case 7
                ' Designs 7 to 9 follow designs 4 to 6 step for step, but solve through
                ' ComputeLookBoundaries instead of ComputeSpendingTables.
                Dim effLooks(stageCount + 1) As LookType
                Dim futEffLooks(stageCount + 1) As LookType
                CopyLooksForEfficacy(stageCount + 1, 1, looks, effLooks)
                CopyLooksForFutility(stageCount + 1, 1, looks, futEffLooks)
                ReDim addedLooks(looks(0).NumStages)
                For lookStage = 0 To looks(0).NumStages
                    addedLooks(lookStage) = 0
                Next lookStage
                ' Side code 1 with added looks all zero, so the boundaries are computed once.
                BoundaryCalculator.ComputeLookBoundaries(1, effLooks, futEffLooks, addedLooks, panelForm)
                For lookIndex = 0 To stageCount + 1
                    looks(lookIndex) = CType(effLooks(lookIndex).Clone, LookType)
                    looks(lookIndex).AlternativeHypo = looks(lookIndex).AlternativeHypoHold
                    looks(lookIndex).TestAlpha = looks(lookIndex).TestAlphaHold
                    looks(lookIndex).TestBeta = looks(lookIndex).TestBetaHold
                    looks(lookIndex).Sides = 1
                Next lookIndex
                For scenario = 0 To lastScenario
                    With looks(scenario)
                        For stage = 1 To .NumStages
                            Select Case .BoundaryEfficacySpending.TestDirection
                                Case 0
                                    .BoundaryEfficacySpending.LowBoundZ(stage) = -effLooks(scenario).Del(1).EffectiveBoundUp(stage)
                                    .BoundaryFutilityEfficacySpending.HighBoundZ(stage) = -effLooks(scenario).Del(1).EffectiveBoundLow(stage)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, effLooks(scenario).BoundaryEfficacySpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futEffLooks(scenario).BoundaryEfficacySpending, .BoundaryFutilityEfficacySpending)
                                    .BoundaryEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(.BoundaryEfficacySpending.LowBoundZ(stage))
                                    .BoundaryFutilityEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(.BoundaryFutilityEfficacySpending.HighBoundZ(stage))
                                Case 1
                                    .BoundaryEfficacySpending.HighBoundZ(stage) = effLooks(scenario).Del(1).EffectiveBoundUp(stage)
                                    .BoundaryFutilityEfficacySpending.LowBoundZ(stage) = effLooks(scenario).Del(1).EffectiveBoundLow(stage)
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, effLooks(scenario).BoundaryEfficacySpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futEffLooks(scenario).BoundaryEfficacySpending, .BoundaryFutilityEfficacySpending)
                                    .BoundaryEfficacySpending.NominalLevel(stage) = 1 - ApproximationMath.StandardNormalCdf(.BoundaryEfficacySpending.HighBoundZ(stage))
                                    .BoundaryFutilityEfficacySpending.NominalLevel(stage) = 1 - ApproximationMath.StandardNormalCdf(.BoundaryFutilityEfficacySpending.LowBoundZ(stage))
                            End Select
                        Next stage
                    End With
                Next scenario
            Case 8
                Dim effLooks(stageCount + 1) As LookType
                Dim futEffLooks(stageCount + 1) As LookType
                ' Design 8 is two-sided, so alpha and beta are divided by 2 for the clones, as in
                ' design 5.
                CopyLooksForEfficacy(stageCount + 1, 2, looks, effLooks)
                CopyLooksForFutility(stageCount + 1, 2, looks, futEffLooks)
                ReDim addedLooks(looks(0).NumStages)
                For lookStage = 0 To looks(0).NumStages
                    addedLooks(lookStage) = 0
                Next lookStage
                ' The overlap rule matches design 5: the lookup is recomputed while an interim
                ' futility lower bound is negative and stops at the first non-negative one.
                If futEffLooks(0).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    BoundaryCalculator.ComputeLookBoundaries(1, effLooks, futEffLooks, addedLooks, panelForm)
                    For scenario = 0 To lastScenario
                        For lookStage = 1 To looks(0).NumStages - 1
                            If effLooks(scenario).Del(1).EffectiveBoundLow(lookStage) < 0 Then
                                addedLooks(scenario) += 1
                                BoundaryCalculator.ComputeLookBoundaries(1, effLooks, futEffLooks, addedLooks, panelForm)
                            Else
                                Exit For
                            End If
                        Next lookStage
                    Next scenario
                Else
                    BoundaryCalculator.ComputeLookBoundaries(1, effLooks, futEffLooks, addedLooks, panelForm)
                End If
                For lookIndex = 0 To stageCount + 1
                    looks(lookIndex) = CType(effLooks(lookIndex).Clone, LookType)
                    looks(lookIndex).AlternativeHypo = looks(lookIndex).AlternativeHypoHold
                    looks(lookIndex).TestAlpha = looks(lookIndex).TestAlphaHold
                    looks(lookIndex).TestBeta = looks(lookIndex).TestBetaHold
                    looks(lookIndex).Sides = 2
                Next lookIndex
                For scenario = 0 To lastScenario
                    With looks(scenario)
                        For stage = 1 To .NumStages
                            ' As in design 5, the harm-side bounds are the negated efficacy and
                            ' futility bounds.
                            .BoundaryEfficacySpending.HighBoundZ(stage) = effLooks(scenario).Del(1).EffectiveBoundUp(stage)
                            .BoundaryFutilityEfficacySpending.LowBoundZ(stage) = effLooks(scenario).Del(1).EffectiveBoundLow(stage)
                            .BoundaryHarmSpending.LowBoundZ(stage) = -effLooks(scenario).Del(1).EffectiveBoundUp(stage)
                            .BoundaryFutilityHarmSpending.HighBoundZ(stage) = -effLooks(scenario).Del(1).EffectiveBoundLow(stage)
                            BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, effLooks(scenario).BoundaryEfficacySpending, .BoundaryEfficacySpending)
                            BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, futEffLooks(scenario).BoundaryEfficacySpending, .BoundaryFutilityEfficacySpending)
                            .BoundaryEfficacySpending.NominalLevel(stage) = effLooks(scenario).Del(1).AlphaNom(stage)
                            ' Design 8 takes the absolute value of the lower bound before the
                            ' complement, so -1.0 and 1.0 both give 1 - 0.841 = 0.159. Design 5
                            ' uses the signed bound.
                            .BoundaryFutilityEfficacySpending.NominalLevel(stage) = 1 - ApproximationMath.StandardNormalCdf(Math.Abs(effLooks(scenario).Del(1).EffectiveBoundLow(stage)))
                        Next stage
                    End With
                Next scenario
            Case 9
                ' Design 9 builds four clone sets with halved alpha and beta, like design 6, and
                ' its overlap test is the same crossing check with the same boundLimit guard.
                Dim effLooks(stageCount + 1) As LookType
                Dim futEffLooks(stageCount + 1) As LookType
                Dim harmLooks(stageCount + 1) As LookType
                Dim futHarmLooks(stageCount + 1) As LookType
                CopyLooksForEfficacy(stageCount + 1, 2, looks, effLooks)
                CopyLooksForFutility(stageCount + 1, 2, looks, futEffLooks)
                CopyLooksForHarm(stageCount + 1, 2, looks, harmLooks)
                CopyLooksForFutilityHarm(stageCount + 1, 2, looks, futHarmLooks)
                ReDim addedLooks(looks(0).NumStages)
                For lookStage = 0 To looks(0).NumStages
                    addedLooks(lookStage) = 0
                Next lookStage
                If futEffLooks(0).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    BoundaryCalculator.ComputeLookBoundaries(1, effLooks, futEffLooks, addedLooks, panelForm)
                    BoundaryCalculator.ComputeLookBoundaries(2, harmLooks, futHarmLooks, addedLooks, panelForm)
                    For scenario = 0 To lastScenario
                        For lookStage = 1 To looks(0).NumStages - 1
                            Select Case looks(scenario).BoundaryEfficacySpending.TestDirection
                                Case 0
                                    If Math.Abs(effLooks(scenario).Del(1).EffectiveBoundLow(lookStage)) <> boundLimit And Math.Abs(harmLooks(scenario).Del(1).EffectiveBoundLow(lookStage)) <> boundLimit And -effLooks(scenario).Del(1).EffectiveBoundLow(lookStage) > harmLooks(scenario).Del(1).EffectiveBoundLow(lookStage) Then
                                        addedLooks(scenario) += 1
                                        BoundaryCalculator.ComputeLookBoundaries(1, effLooks, futEffLooks, addedLooks, panelForm)
                                        BoundaryCalculator.ComputeLookBoundaries(2, harmLooks, futHarmLooks, addedLooks, panelForm)
                                    Else
                                        Exit For
                                    End If
                                Case 1
                                    If Math.Abs(effLooks(scenario).Del(1).EffectiveBoundLow(lookStage)) <> boundLimit And Math.Abs(harmLooks(scenario).Del(1).EffectiveBoundLow(lookStage)) <> boundLimit And effLooks(scenario).Del(1).EffectiveBoundLow(lookStage) < -harmLooks(scenario).Del(1).EffectiveBoundLow(lookStage) Then
                                        addedLooks(scenario) += 1
                                        BoundaryCalculator.ComputeLookBoundaries(1, effLooks, futEffLooks, addedLooks, panelForm)
                                        BoundaryCalculator.ComputeLookBoundaries(2, harmLooks, futHarmLooks, addedLooks, panelForm)
                                    Else
                                        Exit For
                                    End If
                            End Select
                        Next lookStage
                    Next scenario
                Else
                    BoundaryCalculator.ComputeLookBoundaries(1, effLooks, futEffLooks, addedLooks, panelForm)
                    BoundaryCalculator.ComputeLookBoundaries(2, harmLooks, futHarmLooks, addedLooks, panelForm)
                End If
                For lookIndex = 0 To stageCount + 1
                    looks(lookIndex) = CType(effLooks(lookIndex).Clone, LookType)
                    looks(lookIndex).AlternativeHypo = looks(lookIndex).AlternativeHypoHold
                    looks(lookIndex).TestAlpha = looks(lookIndex).TestAlphaHold
                    looks(lookIndex).TestBeta = looks(lookIndex).TestBetaHold
                    ' Like design 6, the result is reported with Sides 1 after the Hold values are
                    ' restored.
                    looks(lookIndex).Sides = 1
                Next lookIndex
                For scenario = 0 To lastScenario
                    With looks(scenario)
                        For stage = 1 To .NumStages
                            Select Case .BoundaryEfficacySpending.TestDirection
                                Case 0
                                    .BoundaryEfficacySpending.LowBoundZ(stage) = -effLooks(scenario).Del(1).EffectiveBoundUp(stage)
                                    .BoundaryFutilityEfficacySpending.HighBoundZ(stage) = -effLooks(scenario).Del(1).EffectiveBoundLow(stage)
                                    .BoundaryHarmSpending.HighBoundZ(stage) = harmLooks(scenario).Del(1).EffectiveBoundUp(stage)
                                    .BoundaryFutilityHarmSpending.LowBoundZ(stage) = harmLooks(scenario).Del(1).EffectiveBoundLow(stage)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, effLooks(scenario).BoundaryEfficacySpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futEffLooks(scenario).BoundaryEfficacySpending, .BoundaryFutilityEfficacySpending)
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, harmLooks(scenario).BoundaryEfficacySpending, .BoundaryHarmSpending)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futHarmLooks(scenario).BoundaryEfficacySpending, .BoundaryFutilityHarmSpending)
                                    BoundaryCalculator.SumSpending(stage, .BoundaryHarmSpending, .BoundaryEfficacySpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.SumSpending(stage, .BoundaryFutilityEfficacySpending, .BoundaryFutilityHarmSpending, .BoundaryFutilityEfficacySpending)
                                    .BoundaryEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(.BoundaryEfficacySpending.LowBoundZ(stage))
                                    .BoundaryFutilityEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(.BoundaryFutilityEfficacySpending.HighBoundZ(stage))
                                    .BoundaryHarmSpending.NominalLevel(stage) = 1 - ApproximationMath.StandardNormalCdf(.BoundaryHarmSpending.HighBoundZ(stage))
                                    .BoundaryFutilityHarmSpending.NominalLevel(stage) = 1 - ApproximationMath.StandardNormalCdf(.BoundaryFutilityHarmSpending.LowBoundZ(stage))
                                Case 1
                                    .BoundaryEfficacySpending.HighBoundZ(stage) = effLooks(scenario).Del(1).EffectiveBoundUp(stage)
                                    .BoundaryFutilityEfficacySpending.LowBoundZ(stage) = effLooks(scenario).Del(1).EffectiveBoundLow(stage)
                                    .BoundaryHarmSpending.LowBoundZ(stage) = -harmLooks(scenario).Del(1).EffectiveBoundUp(stage)
                                    .BoundaryFutilityHarmSpending.HighBoundZ(stage) = -harmLooks(scenario).Del(1).EffectiveBoundLow(stage)
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, effLooks(scenario).BoundaryEfficacySpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futEffLooks(scenario).BoundaryEfficacySpending, .BoundaryFutilityEfficacySpending)
                                    BoundaryCalculator.CopyLoSpentCumulativeAt(stage, harmLooks(scenario).BoundaryEfficacySpending, .BoundaryHarmSpending)
                                    BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futHarmLooks(scenario).BoundaryEfficacySpending, .BoundaryFutilityHarmSpending)
                                    BoundaryCalculator.SumSpending(stage, .BoundaryEfficacySpending, .BoundaryHarmSpending, .BoundaryEfficacySpending)
                                    BoundaryCalculator.SumSpending(stage, .BoundaryFutilityHarmSpending, .BoundaryFutilityEfficacySpending, .BoundaryFutilityEfficacySpending)
                                    .BoundaryEfficacySpending.NominalLevel(stage) = 1 - ApproximationMath.StandardNormalCdf(.BoundaryEfficacySpending.HighBoundZ(stage))
                                    .BoundaryFutilityEfficacySpending.NominalLevel(stage) = 1 - ApproximationMath.StandardNormalCdf(.BoundaryFutilityEfficacySpending.LowBoundZ(stage))
                                    .BoundaryHarmSpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(.BoundaryHarmSpending.LowBoundZ(stage))
                                    .BoundaryFutilityHarmSpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(.BoundaryFutilityHarmSpending.HighBoundZ(stage))
                            End Select
                        Next stage
                    End With
                Next scenario
        End Select
        ' startRow and scenario are reset before the result runs. The first run uses mode 1 and
        ' fills tableRows1 together with summary1 and summary2.
        startRow = 0
        scenario = 0
        knh(1, scenario, stageCount, looks, startRow, _
result1, result2, summary1, summary2, iterationCount, _
panelForm, meanSettings, resultChoice, boundLimit, _
alphaFormat, probabilityFormat, boundFormat, meanFormat, _
tableRows1, rulers, header)
        firstResult1 = result1
        firstResult2 = result2
        ' resultChoice 0 takes the first output of the run and any other value takes the second.
        ' The same rule picks secondResult below.
        If resultChoice = 0 Then
            firstResult = firstResult1
        Else
            firstResult = firstResult2
        End If
        ' AndAlso binds tighter than OrElse, so the reports run when calcMode is 0, or when
        ' solveFlag is 1 and firstResult exceeds targetValue. For example calcMode 1, solveFlag 1,
        ' firstResult 0.85 and targetValue 0.8 run them. Otherwise the routine ends with only the
        ' first results set.
        If calcMode = 0 OrElse solveFlag = 1 AndAlso firstResult > targetValue Then
            ' The second run uses mode 0 with its own summaries and tableRows2. It reuses result1
            ' and result2, whose first-run values are already saved in firstResult1 and
            ' firstResult2.
            knh(0, scenario, stageCount, looks, startRow, _
result1, result2, summary3, summary4, iterationCount, _
panelForm, meanSettings, resultChoice, boundLimit, _
alphaFormat, probabilityFormat, boundFormat, meanFormat, _
tableRows2, rulers, header)
            secondResult1 = result1
            secondResult2 = result2
            If resultChoice = 0 Then
                secondResult = secondResult1
            Else
                secondResult = secondResult2
            End If
            ' scenario is set to NumStagesFinal only for the kmz call and is reset to 0 right
            ' after, because every later writer reads scenario 0.
            scenario = looks(0).NumStagesFinal
            kmz(resultRow, resultIndex, calcMode, targetValue, _
sampleSize1, sampleSize2, firstResult, secondResult, _
scenario, startRow, looks, testAlpha, _
boundaryScale, powerFormat, sampleFormat, rulers, _
panel, header)
            header.PageTitleSettings.Title = StringTable.GetString(1399323)
            scenario = 0
            ' Each report block runs only when its flag is non-zero. All of them write through the
            ' shared header, so their order here is the order the sections come out.
            If summaryReportFlag <> 0 Then
                kna(scenario, startRow, stageCount, looks, _
rulers, boundLimit, sampleFormat, boundFormat, _
probabilityFormat, alphaFormat, reportValues, header)
            End If
            ' Plots are prepared when any of three panel flags is non-zero. plotSelections is
            ' resized to stageCount + 1 entries before knk receives it.
            If panel(ConstantTable2.ConstantHashValue(1740)).ValueArray(0) <> 0 Or panel(ConstantTable2.ConstantHashValue(1760)).ValueArray(0) <> 0 Or panel(ConstantTable2.ConstantHashValue(1721)).ValueArray(0) <> 0 Then
                ReDim plotSelections(stageCount)
                knk(scenario, design, subjects, looks, _
boundLimit, panelForm, panel, plotSelections)
            End If
            ' Plot sections are added only when the design reports at least one plot. Two ruler
            ' layouts go into slots 1 and 2 of a three-slot array.
            If design.NumPlots1 > 0 Then
                ReDim plotRulers(2)
                ArgumentPacker.SetRulerLayoutExtended(plotRulers(1), 2, ConstantTable2.ConstantKeyValue(11), ConstantTable2.ConstantKeyValue(50), 0, _
0, 0, 0, 0, 0, _
0, 0, 0, 0, 0, 0)
                ArgumentPacker.SetRulerLayoutExtended(plotRulers(2), 7, ConstantTable2.ConstantKeyValue(142), ConstantTable2.ConstantKeyValue(68), ConstantTable2.ConstantKeyValue(143), _
ConstantTable2.ConstantKeyValue(144), ConstantTable2.ConstantKeyValue(132), ConstantTable2.ConstantKeyValue(145), ConstantTable2.ConstantKeyValue(146), 0, _
0, 0, 0, 0, 0, 0)
                header.PictureSizeFlag = 9
                header.FirstSectionTitle = 1
                ' plotNames gets a fresh zero-based array whose length is a table constant, before
                ' InsertSectionPlots fills it and updates plotCount.
                plotNames = New String(ConstantTable2.ConstantHashValue(76) - 1) {}
                ArgumentPacker.InsertSectionPlots(design.NumPlots1, StringTable.GetString(1399409), 2, ConstantTable2.ConstantHashValue(1358), 1, _
design.WmfName1, plotCount, plotNames, plotRulers, sections, _
header)
            End If
            If detailReportFlag <> 0 Then
                knb(scenario, startRow, stageCount, looks, _
rulers, boundLimit, sampleFormat, boundFormat, _
probabilityFormat, alphaFormat, sizeFormat, timeFormat, _
reportValues, header)
            End If
            If boundaryReportFlag <> 0 Then
                knc(scenario, startRow, stageCount, looks, _
rulers, boundLimit, sampleFormat, boundFormat, _
probabilityFormat, alphaFormat, reportValues, testAlpha, _
powerFormat, meanFormat, infoFormat, header)
            End If
            If alphaReportFlag <> 0 Then
                ' Which spending report kinds are written depends on the design and boundaryScale,
                ' as chosen inside the two helpers.
                WriteAlphaSpendingReports(scenario, stageCount, looks, startRow, _
boundaryScale, testAlpha, powerFormat, sampleFormat, _
alphaFormat, timeFormat, spendFormat, reportValues, _
rulers, header)
            End If
            If betaReportFlag <> 0 Then
                WriteBetaSpendingReports(scenario, stageCount, looks, startRow, _
boundaryScale, testBeta, powerFormat, sampleFormat, _
alphaFormat, timeFormat, spendFormat, reportValues, _
rulers, header)
            End If
            ' Numeric results are written for both runs: mode 1 with tableRows1, summary1 and
            ' summary2 first, then mode 0 with tableRows2, summary3 and summary4. Both calls get
            ' result1 and result2 as left by the second run.
            WriteNumericResults(1, scenario, stageCount, looks, startRow, _
result1, result2, summary1, summary2, iterationCount, _
seedValue, useSeed, panelForm, meanSettings, resultChoice, boundLimit, _
alphaFormat, probabilityFormat, boundFormat, meanFormat, _
tableRows1, rulers, header)
            WriteNumericResults(0, scenario, stageCount, looks, startRow, _
result1, result2, summary3, summary4, iterationCount, _
seedValue, useSeed, panelForm, meanSettings, resultChoice, boundLimit, _
alphaFormat, probabilityFormat, boundFormat, meanFormat, _
tableRows2, rulers, header)
        End If
    End Sub
    ''' <summary>
    ''' Reads one column of the values grid. Rows 1 to 4 go straight to value1 to value4, rows 5 and
    ''' 6 become two group sizes according to inputSet.AllocationMode, and row 7 is stored as an
    ''' absolute value. power is 1 minus value4, so 0.2 gives 0.8, and both defaults get the same
    ''' table constant. errorCode and warningCode are only cleared here.
    ''' </summary>
    Private Sub ReadDesignValues(ByRef errorCode As Integer, ByRef warningCode As Integer, ByRef column As Integer, ByRef lowerDefault As Double, ByRef upperDefault As Double, ByRef value1 As Double, ByRef value2 As Double, ByRef value7 As Double, ByRef unusedValue1 As Double, ByRef unusedValue2 As Double, ByRef value3 As Double, ByRef value4 As Double, ByRef size1 As Double, ByRef size2 As Double, ByRef values(,) As Double, ByRef power As Double, ByRef inputSet As EquivalenceInputSet)
        Dim sizeMethod As Integer
        errorCode = 0
        warningCode = 0
        value1 = values(1, column)
        value2 = values(2, column)
        value3 = values(3, column)
        value4 = values(4, column)
        sizeMethod = inputSet.AllocationMode
        ' Mode 0 rounds both sizes from rows 5 and 6. Mode 1 rounds size1 and multiplies it by row
        ' 6 as a ratio, so 20 and 1.5 give 30. Mode 2 splits either a total or a scaled share. Any
        ' other mode leaves size1 as passed in. size1 is raised to 1 inside each branch, and size2
        ' is raised to 1 after the Select.
        Select Case sizeMethod
            Case 0
                size1 = NumericHelpers.RoundHalfAway(values(5, column))
                If size1 < 1 Then
                    size1 = 1
                End If
                size2 = NumericHelpers.RoundHalfAway(values(6, column))
            Case 1
                size1 = NumericHelpers.RoundHalfAway(values(5, column))
                If size1 < 1 Then
                    size1 = 1
                End If
                size2 = Math.Abs(NumericHelpers.RoundHalfAway(size1 * values(6, column)))
            Case 2
                If inputSet.asak = 4 Then
                    ' With asak 4, row 5 is a total. size1 is the rounded total times row 6 over a
                    ' table constant, and size2 is the unrounded row 5 minus size1, both kept
                    ' positive with Math.Abs.
                    size1 = Math.Abs(NumericHelpers.RoundHalfAway(NumericHelpers.RoundHalfAway(values(5, column)) * values(6, column) / ConstantTable2.ConstantKeyValue(10)))
                    If size1 < 1 Then
                        size1 = 1
                    End If
                    size2 = Math.Abs(values(5, column) - size1)
                Else
                    ' Otherwise size1 comes from row 5. size2 is size1 divided by row 6 over the
                    ' same table constant, rounded, minus size1.
                    size1 = NumericHelpers.RoundHalfAway(values(5, column))
                    If size1 < 1 Then
                        size1 = 1
                    End If
                    size2 = Math.Abs(NumericHelpers.RoundHalfAway(size1 / (values(6, column) / ConstantTable2.ConstantKeyValue(10))) - size1)
                End If
        End Select
        ' This final clamp covers every mode, including an unlisted AllocationMode whose size2
        ' came from the caller.
        If size2 < 1 Then
            size2 = 1
        End If
        value7 = Math.Abs(values(7, column))
        power = 1 - value4
        lowerDefault = ConstantTable2.ConstantKeyValue(9)
        upperDefault = ConstantTable2.ConstantKeyValue(9)
    End Sub
    ''' <summary>
    ''' Scales the full sample sizes by each stage's information proportion and gives every stage
    ''' the same maximum information, computed from Mean1Design, Mean2Design and the full sizes.
    ''' Stage information is the proportion times that maximum. For 100 and 100 subjects and
    ''' proportion 0.5, the stage sizes are 50 and 50 and the information is half the maximum.
    ''' </summary>
    Private Sub ComputeInformationLevels(ByRef look As LookType, ByRef varEstType As Integer)
        Dim lastStage As Integer
        Dim stage As Integer
        ' Both arrays are allocated again here, replacing any earlier InfoVal. Sample1Size,
        ' Sample2Size and InfoPropsAct must already hold NumStages + 1 entries.
        ReDim look.InfoVal(look.NumStages)
        ReDim look.InfoMaxVal(look.NumStages)
        lastStage = look.NumStages
        For stage = 1 To lastStage
            look.Sample1Size(stage) = look.Sample1Size(0) * look.InfoPropsAct(stage)
            look.Sample2Size(stage) = look.Sample2Size(0) * look.InfoPropsAct(stage)
            ' The maximum reads the slot-0 sizes, not the scaled stage sizes, so it is the same
            ' value at every stage.
            look.InfoMaxVal(stage) = ComputeMaxInformation(look.Mean1Design, look.Mean2Design, look.Sample1Size(0), look.Sample2Size(0), varEstType)
            look.InfoVal(stage) = look.InfoPropsAct(stage) * look.InfoMaxVal(stage)
        Next stage
        ' Slot 0 copies the last stage's maximum. With NumStages 0 the loop is skipped and both
        ' the source and target of this copy are the freshly allocated 0.
        look.InfoMaxVal(0) = look.InfoMaxVal(look.NumStages)
    End Sub
    ''' <summary>
    ''' Replaces each target entry with source(index).Clone cast to LookType, for indices 0 to
    ''' lastIndex inclusive, so target must already have lastIndex + 1 slots.
    ''' </summary>
    Private Sub CopyLookArray(ByVal lastIndex As Integer, ByVal sideCount As Double, ByRef source() As LookType, ByRef target() As LookType)
        Dim index As Integer
        For index = 0 To lastIndex
            target(index) = CType(source(index).Clone, LookType)
        Next index
    End Sub
    ''' <summary>
    ''' Prepares a one-sided copy for the boundary routines: Sides 1, AlternativeHypo 2, and
    ''' TestAlpha divided by sideCount, so 0.05 with sideCount 2 becomes 0.025. Callers restore the
    ''' real values from the Hold fields afterwards.
    ''' </summary>
    Private Sub CopyLooksForEfficacy(ByVal lastIndex As Integer, ByVal sideCount As Double, ByRef source() As LookType, ByRef target() As LookType)
        Dim index As Integer
        For index = 0 To lastIndex
            target(index) = CType(source(index).Clone, LookType)
            target(index).Sides = 1
            target(index).TestAlpha = target(index).TestAlpha / sideCount
            target(index).AlternativeHypo = 2
        Next index
    End Sub
    ''' <summary>
    ''' Same as the efficacy copy, then the efficacy spending record is replaced by a clone of the
    ''' harm record, so routines that read BoundaryEfficacySpending solve the harm boundary.
    ''' </summary>
    Private Sub CopyLooksForHarm(ByVal lastIndex As Integer, ByVal sideCount As Double, ByRef source() As LookType, ByRef target() As LookType)
        Dim index As Integer
        For index = 0 To lastIndex
            target(index) = CType(source(index).Clone, LookType)
            target(index).Sides = 1
            target(index).TestAlpha = target(index).TestAlpha / sideCount
            target(index).AlternativeHypo = 2
            target(index).BoundaryEfficacySpending = CType(target(index).BoundaryHarmSpending.Clone, SpendingFnType)
        Next index
    End Sub
    ''' <summary>
    ''' The futility copy takes TestBeta divided by sideCount as its alpha, so 0.2 with sideCount 2
    ''' gives 0.1. The futility-efficacy record is cloned into the efficacy slot.
    ''' </summary>
    Private Sub CopyLooksForFutility(ByVal lastIndex As Integer, ByVal sideCount As Double, ByRef source() As LookType, ByRef target() As LookType)
        Dim index As Integer
        For index = 0 To lastIndex
            target(index) = CType(source(index).Clone, LookType)
            target(index).Sides = 1
            target(index).TestAlpha = target(index).TestBeta / sideCount
            target(index).AlternativeHypo = 2
            target(index).BoundaryEfficacySpending = CType(target(index).BoundaryFutilityEfficacySpending.Clone, SpendingFnType)
        Next index
    End Sub
    ''' <summary>
    ''' Same as the futility copy, but the futility-harm record is the one moved into the efficacy
    ''' slot.
    ''' </summary>
    Private Sub CopyLooksForFutilityHarm(ByVal lastIndex As Integer, ByVal sideCount As Double, ByRef source() As LookType, ByRef target() As LookType)
        Dim index As Integer
        For index = 0 To lastIndex
            target(index) = CType(source(index).Clone, LookType)
            target(index).Sides = 1
            target(index).TestAlpha = target(index).TestBeta / sideCount
            target(index).AlternativeHypo = 2
            target(index).BoundaryEfficacySpending = CType(target(index).BoundaryFutilityHarmSpending.Clone, SpendingFnType)
        Next index
    End Sub
    ''' <summary>
    ''' Returns one over the variance of the difference. varEstType 0 pools the two values by size;
    ''' any other value uses each group's own term, and the caller here passes 1. For 0.3 and 0.2
    ''' with 100 each, the separate variance is 0.0021 + 0.0016 = 0.0037, giving about 270.3. The
    ''' pooled value 0.25 gives 0.00375, or about 266.7.
    ''' </summary>
    Private Function ComputeMaxInformation(ByVal mean1 As Double, ByVal mean2 As Double, ByVal size1 As Double, ByVal size2 As Double, ByVal varEstType As Integer) As Double
        Dim variance As Double
        Dim pooled As Double
        ' A size at or below zero sets variance to 0, and a variance that is not positive returns
        ' a table constant instead of dividing.
        If size1 > 0 And size2 > 0 Then
            If varEstType = 0 Then
                pooled = (size1 * mean1 + size2 * mean2) / (size1 + size2)
                variance = pooled * (1 - pooled) * (1 / size1 + 1 / size2)
            Else
                variance = mean1 * (1 - mean1) / size1 + mean2 * (1 - mean2) / size2
            End If
        Else
            variance = 0
        End If
        If variance > 0 Then
            Return 1 / variance
        Else
            Return ConstantTable2.ConstantKeyValue(9)
        End If
    End Function
    ''' <summary>
    ''' Chooses which kne report kinds to write. Designs 1, 2, 4, 5, 7 and 8 write kind 0. Designs
    ''' 3, 6 and 9 write kinds 1, 2 and 3 in that order when boundaryScale is 0, or kind 1 alone
    ''' otherwise. Any other design writes nothing.
    ''' </summary>
    Private Sub WriteAlphaSpendingReports(ByRef scenario As Integer, ByRef stageCount As Integer, ByRef looks() As LookType, ByRef startRow As Integer, ByRef boundaryScale As Integer, ByRef testAlpha As Double, ByRef format1 As String, ByRef format2 As String, ByRef format3 As String, ByRef format4 As String, ByRef format5 As String, ByRef reportValues() As Object, ByRef rulers() As RulerType, ByRef header As HeType)
        Dim boundaryKind As Integer
        Select Case looks(0).GSDesign
            Case 1
                boundaryKind = 0
                kne(boundaryKind, scenario, stageCount, looks, startRow, boundaryScale, testAlpha, format1, format2, format3, format4, format5, reportValues, rulers, header)
            Case 2
                boundaryKind = 0
                kne(boundaryKind, scenario, stageCount, looks, startRow, boundaryScale, testAlpha, format1, format2, format3, format4, format5, reportValues, rulers, header)
            Case 3
                If boundaryScale = 0 Then
                    boundaryKind = 1
                    kne(boundaryKind, scenario, stageCount, looks, startRow, boundaryScale, testAlpha, format1, format2, format3, format4, format5, reportValues, rulers, header)
                    boundaryKind = 2
                    kne(boundaryKind, scenario, stageCount, looks, startRow, boundaryScale, testAlpha, format1, format2, format3, format4, format5, reportValues, rulers, header)
                    boundaryKind = 3
                    kne(boundaryKind, scenario, stageCount, looks, startRow, boundaryScale, testAlpha, format1, format2, format3, format4, format5, reportValues, rulers, header)
                Else
                    boundaryKind = 1
                    kne(boundaryKind, scenario, stageCount, looks, startRow, boundaryScale, testAlpha, format1, format2, format3, format4, format5, reportValues, rulers, header)
                End If
            Case 4
                boundaryKind = 0
                kne(boundaryKind, scenario, stageCount, looks, startRow, boundaryScale, testAlpha, format1, format2, format3, format4, format5, reportValues, rulers, header)
            Case 5
                boundaryKind = 0
                kne(boundaryKind, scenario, stageCount, looks, startRow, boundaryScale, testAlpha, format1, format2, format3, format4, format5, reportValues, rulers, header)
            Case 6
                If boundaryScale = 0 Then
                    boundaryKind = 1
                    kne(boundaryKind, scenario, stageCount, looks, startRow, boundaryScale, testAlpha, format1, format2, format3, format4, format5, reportValues, rulers, header)
                    boundaryKind = 2
                    kne(boundaryKind, scenario, stageCount, looks, startRow, boundaryScale, testAlpha, format1, format2, format3, format4, format5, reportValues, rulers, header)
                    boundaryKind = 3
                    kne(boundaryKind, scenario, stageCount, looks, startRow, boundaryScale, testAlpha, format1, format2, format3, format4, format5, reportValues, rulers, header)
                Else
                    boundaryKind = 1
                    kne(boundaryKind, scenario, stageCount, looks, startRow, boundaryScale, testAlpha, format1, format2, format3, format4, format5, reportValues, rulers, header)
                End If
            Case 7
                boundaryKind = 0
                kne(boundaryKind, scenario, stageCount, looks, startRow, boundaryScale, testAlpha, format1, format2, format3, format4, format5, reportValues, rulers, header)
            Case 8
                boundaryKind = 0
                kne(boundaryKind, scenario, stageCount, looks, startRow, boundaryScale, testAlpha, format1, format2, format3, format4, format5, reportValues, rulers, header)
            Case 9
                If boundaryScale = 0 Then
                    boundaryKind = 1
                    kne(boundaryKind, scenario, stageCount, looks, startRow, boundaryScale, testAlpha, format1, format2, format3, format4, format5, reportValues, rulers, header)
                    boundaryKind = 2
                    kne(boundaryKind, scenario, stageCount, looks, startRow, boundaryScale, testAlpha, format1, format2, format3, format4, format5, reportValues, rulers, header)
                    boundaryKind = 3
                    kne(boundaryKind, scenario, stageCount, looks, startRow, boundaryScale, testAlpha, format1, format2, format3, format4, format5, reportValues, rulers, header)
                Else
                    boundaryKind = 1
                    kne(boundaryKind, scenario, stageCount, looks, startRow, boundaryScale, testAlpha, format1, format2, format3, format4, format5, reportValues, rulers, header)
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Mirrors the alpha choice, but calls kng with testBeta, and designs 3, 6 and 9 stop at kinds
    ''' 1 and 2 when boundaryScale is 0.
    ''' </summary>
    Private Sub WriteBetaSpendingReports(ByRef scenario As Integer, ByRef stageCount As Integer, ByRef looks() As LookType, ByRef startRow As Integer, ByRef boundaryScale As Integer, ByRef testBeta As Double, ByRef format1 As String, ByRef format2 As String, ByRef format3 As String, ByRef format4 As String, ByRef format5 As String, ByRef reportValues() As Object, ByRef rulers() As RulerType, ByRef header As HeType)
        Dim boundaryKind As Integer
        Select Case looks(0).GSDesign
            Case 1
                boundaryKind = 0
                kng(boundaryKind, scenario, stageCount, looks, startRow, boundaryScale, testBeta, format1, format2, format3, format4, format5, reportValues, rulers, header)
            Case 2
                boundaryKind = 0
                kng(boundaryKind, scenario, stageCount, looks, startRow, boundaryScale, testBeta, format1, format2, format3, format4, format5, reportValues, rulers, header)
            Case 3
                If boundaryScale = 0 Then
                    boundaryKind = 1
                    kng(boundaryKind, scenario, stageCount, looks, startRow, boundaryScale, testBeta, format1, format2, format3, format4, format5, reportValues, rulers, header)
                    boundaryKind = 2
                    kng(boundaryKind, scenario, stageCount, looks, startRow, boundaryScale, testBeta, format1, format2, format3, format4, format5, reportValues, rulers, header)
                Else
                    boundaryKind = 1
                    kng(boundaryKind, scenario, stageCount, looks, startRow, boundaryScale, testBeta, format1, format2, format3, format4, format5, reportValues, rulers, header)
                End If
            Case 4
                boundaryKind = 0
                kng(boundaryKind, scenario, stageCount, looks, startRow, boundaryScale, testBeta, format1, format2, format3, format4, format5, reportValues, rulers, header)
            Case 5
                boundaryKind = 0
                kng(boundaryKind, scenario, stageCount, looks, startRow, boundaryScale, testBeta, format1, format2, format3, format4, format5, reportValues, rulers, header)
            Case 6
                If boundaryScale = 0 Then
                    boundaryKind = 1
                    kng(boundaryKind, scenario, stageCount, looks, startRow, boundaryScale, testBeta, format1, format2, format3, format4, format5, reportValues, rulers, header)
                    boundaryKind = 2
                    kng(boundaryKind, scenario, stageCount, looks, startRow, boundaryScale, testBeta, format1, format2, format3, format4, format5, reportValues, rulers, header)
                Else
                    boundaryKind = 1
                    kng(boundaryKind, scenario, stageCount, looks, startRow, boundaryScale, testBeta, format1, format2, format3, format4, format5, reportValues, rulers, header)
                End If
            Case 7
                boundaryKind = 0
                kng(boundaryKind, scenario, stageCount, looks, startRow, boundaryScale, testBeta, format1, format2, format3, format4, format5, reportValues, rulers, header)
            Case 8
                boundaryKind = 0
                kng(boundaryKind, scenario, stageCount, looks, startRow, boundaryScale, testBeta, format1, format2, format3, format4, format5, reportValues, rulers, header)
            Case 9
                If boundaryScale = 0 Then
                    boundaryKind = 1
                    kng(boundaryKind, scenario, stageCount, looks, startRow, boundaryScale, testBeta, format1, format2, format3, format4, format5, reportValues, rulers, header)
                    boundaryKind = 2
                    kng(boundaryKind, scenario, stageCount, looks, startRow, boundaryScale, testBeta, format1, format2, format3, format4, format5, reportValues, rulers, header)
                Else
                    boundaryKind = 1
                    kng(boundaryKind, scenario, stageCount, looks, startRow, boundaryScale, testBeta, format1, format2, format3, format4, format5, reportValues, rulers, header)
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Writes one results table. The title, run settings and hypotheses come once before the first
    ''' row, then one row per stage from tableRows, then footers chosen by resultChoice, and finally
    ''' the table is closed. modeFlag 0 builds its hypothesis lines from the second moment and the
    ''' margin. Any other modeFlag lists both moments and the difference, and puts the difference in
    ''' the title.
    ''' </summary>
    Private Sub WriteNumericResults(ByRef modeFlag As Integer, ByRef scenarioIndex As Integer, ByRef rowCount As Integer, ByRef looks() As LookType, ByRef rowIndex As Integer, ByRef value1 As Double, ByRef value2 As Double, ByRef value3 As Double, ByRef value4 As Double, ByRef iterationCount As Integer, ByRef seedValue As Double, ByRef useSeed As Boolean, ByRef panelForm As PASS_2025.PanelFrm, ByRef meanSettings As GSMeanType, ByRef resultChoice As Integer, ByRef boundLimit As Double, ByRef format1 As String, ByRef format2 As String, ByRef format3 As String, ByRef format4 As String, ByRef tableRows(,) As Object, ByRef rulers() As RulerType, ByRef header As HeType)
        Dim altHypo As Integer
        Dim deltaIndex As Integer
        Dim headerDone As Integer
        Dim row As Integer
        deltaIndex = 1
        headerDone = 0
        ' rowIndex is a ByRef counter reset here and left equal to rowCount on return.
        rowIndex = 0
        For row = 1 To rowCount
            ' Both conditions hold only on the first pass, because headerDone becomes 1 and
            ' rowIndex is raised before the next row, so the header block runs once per table.
            ' With rowCount 0, no header or rows are written, but the footers still are.
            If rowIndex = 0 Or headerDone = 0 Then
                headerDone = 1
                If modeFlag = 0 Then
                    If looks(0).AlternativeHypo = 1 Then
                        ArgumentPacker.SetReportTitle(StringTable.GetString(1618407), 0, header)
                    Else
                        ArgumentPacker.SetReportTitle(StringTable.GetString(1618558), 0, header)
                    End If
                Else
                    ArgumentPacker.SetReportTitle(StringTable.GetString(1618507) & looks(scenarioIndex).Del(deltaIndex).Delta, 0, header)
                End If
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1618597), 0, TextFormatter.FormatValue(iterationCount, 0), 0, header, 3)
                ArgumentPacker.AddSubheading1Indexed(PseudoRandom.FormatValueLine(seedValue, useSeed, StringTable.GetString(1618572)), 2, header, 3)
                ' The two validation calls write to the header between the run settings and the
                ' hypothesis lines, so their output sits in that position.
                BoundaryCalculator.ValidateLookupBindings(looks(0), header)
                BoundaryCalculator.ValidateLookupDesign(resultChoice, looks(0), header)
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1613039), 0, looks(0).AltHypoStr, 0, header, 3)
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1618574), 0, looks(0).NoninferiorityMargin, 0, header, 3)
                If modeFlag = 0 Then
                    If looks(0).AlternativeHypo = 1 Then
                        ' For AlternativeHypo 1 the printed bound is the second moment minus the
                        ' margin; otherwise it is the second moment plus the margin. With 10 and 2
                        ' these print 8 and 12.
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1613434), 0, looks(0).Del(deltaIndex).SecondMoment & StringTable.GetString(1613573) & looks(0).Del(deltaIndex).SecondMoment & StringTable.GetString(1613680) & looks(0).NoninferiorityMargin & StringTable.GetString(1613679) & (looks(0).Del(deltaIndex).SecondMoment - looks(0).NoninferiorityMargin), 0, header, 3)
                    Else
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1613434), 0, looks(0).Del(deltaIndex).SecondMoment & StringTable.GetString(1613719) & looks(0).Del(deltaIndex).SecondMoment & StringTable.GetString(1611970) & looks(0).NoninferiorityMargin & StringTable.GetString(1613679) & (looks(0).Del(deltaIndex).SecondMoment + looks(0).NoninferiorityMargin), 0, header, 3)
                    End If
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1612135), 0, looks(0).Del(deltaIndex).SecondMoment, 0, header, 3)
                    altHypo = looks(0).AlternativeHypo
                    ' The margin is printed negated, after a different fixed label, only when
                    ' AlternativeHypo is 1.
                    If altHypo <> 1 Then
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1612114), 0, StringTable.GetString(1612732) & looks(0).NoninferiorityMargin, 0, header, 3)
                    Else
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1612114), 0, StringTable.GetString(1612662) & (-looks(0).NoninferiorityMargin), 0, header, 3)
                    End If
                Else
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1613434), 0, looks(0).Del(deltaIndex).FirstMoment, 0, header, 3)
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1612135), 0, looks(0).Del(deltaIndex).SecondMoment, 0, header, 3)
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1612114), 0, looks(0).Del(deltaIndex).Delta, 0, header, 3)
                End If
                ' Column titles follow the design: five columns for design 1, seven for designs 2,
                ' 3, 4 and 7, and eleven for 5, 6, 8 and 9, with extra heading rows above them.
                Select Case looks(0).GSDesign
                    Case 1
                        ArgumentPacker.AddColumnTitlesFive("", 0, "", 0, "", 0, StringTable.GetString(1612778), 0, StringTable.GetString(1634515), 0, header)
                        ArgumentPacker.AddColumnTitlesFive(StringTable.GetString(1634508), 0, StringTable.GetString(1634498), 0, StringTable.GetString(1634565), 0, StringTable.GetString(1634515), 0, StringTable.GetString(1627157), 0, header)
                    Case 2, 3
                        ' Designs 2, 5 and 8 set looks(0).AlternativeHypo to 2 here. Because looks
                        ' is ByRef, the change stays in the caller's array, so the mode 0 call
                        ' that follows sees 2 in its hypothesis checks.
                        If looks(0).GSDesign = 2 Then
                            looks(0).AlternativeHypo = 2
                        End If
                        ArgumentPacker.AddColumnTitlesFive("", 0, "", 0, "", 0, StringTable.GetString(1646925), 0, StringTable.GetString(1647166), 0, header)
                        ArgumentPacker.AddColumnTitlesSeven(StringTable.GetString(1634508), 0, StringTable.GetString(1634498), 0, StringTable.GetString(1634565), 0, StringTable.GetString(1634515), 0, StringTable.GetString(1627157), 0, StringTable.GetString(1634515), _
0, StringTable.GetString(1627157), 0, header)
                    Case 4
                        ArgumentPacker.AddColumnTitlesFive("", 0, "", 0, "", 0, StringTable.GetString(1647248), 0, StringTable.GetString(1647464), 0, header)
                        ArgumentPacker.AddColumnTitlesSeven(StringTable.GetString(1634508), 0, StringTable.GetString(1634498), 0, StringTable.GetString(1634565), 0, StringTable.GetString(1634515), 0, StringTable.GetString(1627157), 0, StringTable.GetString(1634515), _
0, StringTable.GetString(1627157), 0, header)
                    Case 5, 6
                        If looks(0).GSDesign = 5 Then
                            looks(0).AlternativeHypo = 2
                        End If
                        ' For designs 6 and 9, the group heading depends on the hypothesis left by
                        ' the design setup.
                        If looks(0).AlternativeHypo = 2 Then
                            ArgumentPacker.AddColumnTitlesEight("", 0, "", 0, "", 0, StringTable.GetString(1653820), 0, "", 0, "", _
0, "", 0, StringTable.GetString(1653774), 0, header)
                        Else
                            ArgumentPacker.AddColumnTitlesEight("", 0, "", 0, "", 0, StringTable.GetString(1653866), 0, "", 0, "", _
0, "", 0, StringTable.GetString(1652938), 0, header)
                        End If
                        ArgumentPacker.AddColumnTitlesTen("", 0, "", 0, "", 0, _
StringTable.GetString(1646925), 0, "", 0, _
StringTable.GetString(1653040), 0, "", 0, _
StringTable.GetString(1640177), 0, "", 0, _
StringTable.GetString(1640145), 0, header)
                        ArgumentPacker.AddColumnTitlesEleven(StringTable.GetString(1634508), 0, StringTable.GetString(1634498), 0, StringTable.GetString(1634565), 0, StringTable.GetString(1665659), 0, StringTable.GetString(1665767), 0, StringTable.GetString(1665659), _
0, StringTable.GetString(1665767), 0, StringTable.GetString(1665659), 0, StringTable.GetString(1665767), 0, StringTable.GetString(1665659), 0, StringTable.GetString(1665767), 0, header)
                    Case 7
                        ArgumentPacker.AddColumnTitlesFive("", 0, "", 0, "", 0, StringTable.GetString(1647248), 0, StringTable.GetString(1647464), 0, header)
                        ArgumentPacker.AddColumnTitlesSeven(StringTable.GetString(1634508), 0, StringTable.GetString(1634498), 0, StringTable.GetString(1634565), 0, StringTable.GetString(1634515), 0, StringTable.GetString(1627157), 0, StringTable.GetString(1634515), _
0, StringTable.GetString(1627157), 0, header)
                    Case 8, 9
                        If looks(0).GSDesign = 8 Then
                            looks(0).AlternativeHypo = 2
                        End If
                        If looks(0).AlternativeHypo = 2 Then
                            ArgumentPacker.AddColumnTitlesEight("", 0, "", 0, "", 0, StringTable.GetString(1653820), 0, "", 0, "", _
0, "", 0, StringTable.GetString(1653774), 0, header)
                        Else
                            ArgumentPacker.AddColumnTitlesEight("", 0, "", 0, "", 0, StringTable.GetString(1653866), 0, "", 0, "", _
0, "", 0, StringTable.GetString(1652938), 0, header)
                        End If
                        ArgumentPacker.AddColumnTitlesTen("", 0, "", 0, "", 0, _
StringTable.GetString(1646925), 0, "", 0, _
StringTable.GetString(1653040), 0, "", 0, _
StringTable.GetString(1640177), 0, "", 0, _
StringTable.GetString(1640145), 0, header)
                        ArgumentPacker.AddColumnTitlesEleven(StringTable.GetString(1634508), 0, StringTable.GetString(1634498), 0, StringTable.GetString(1634565), 0, StringTable.GetString(1665659), 0, StringTable.GetString(1665767), 0, StringTable.GetString(1665659), _
0, StringTable.GetString(1665767), 0, StringTable.GetString(1665659), 0, StringTable.GetString(1665767), 0, StringTable.GetString(1665659), 0, StringTable.GetString(1665767), 0, header)
                End Select
            End If
            rowIndex += 1
            ' Column 3 of tableRows is never printed. Each row packs columns 0 to 2 and then
            ' columns from 4 onward, up to 5, 7 or 11 depending on the width above.
            Select Case looks(0).GSDesign
                Case 1
                    ArgumentPacker.PackConvertedFive(tableRows(row, 0), 0, tableRows(row, 1), 0, tableRows(row, 2), 0, tableRows(row, 4), 0, tableRows(row, 5), 0, header, "", 0)
                Case 2, 3
                    ArgumentPacker.PackConvertedSeven(tableRows(row, 0), 0, tableRows(row, 1), 0, tableRows(row, 2), 0, tableRows(row, 4), 0, tableRows(row, 5), 0, tableRows(row, 6), 0, tableRows(row, 7), 0, header, "", 0)
                Case 4
                    ArgumentPacker.PackConvertedSeven(tableRows(row, 0), 0, tableRows(row, 1), 0, tableRows(row, 2), 0, tableRows(row, 4), 0, tableRows(row, 5), 0, tableRows(row, 6), 0, tableRows(row, 7), 0, header, "", 0)
                Case 5, 6
                    ArgumentPacker.PackConvertedEleven(tableRows(row, 0), 0, tableRows(row, 1), 0, tableRows(row, 2), 0, tableRows(row, 4), 0, tableRows(row, 5), 0, tableRows(row, 6), 0, tableRows(row, 7), 0, tableRows(row, 8), 0, tableRows(row, 9), 0, tableRows(row, 10), 0, tableRows(row, 11), 0, header, "", 0)
                Case 7
                    ArgumentPacker.PackConvertedSeven(tableRows(row, 0), 0, tableRows(row, 1), 0, tableRows(row, 2), 0, tableRows(row, 4), 0, tableRows(row, 5), 0, tableRows(row, 6), 0, tableRows(row, 7), 0, header, "", 0)
                Case 8, 9
                    ArgumentPacker.PackConvertedEleven(tableRows(row, 0), 0, tableRows(row, 1), 0, tableRows(row, 2), 0, tableRows(row, 4), 0, tableRows(row, 5), 0, tableRows(row, 6), 0, tableRows(row, 7), 0, tableRows(row, 8), 0, tableRows(row, 9), 0, tableRows(row, 10), 0, tableRows(row, 11), 0, header, "", 0)
            End Select
        Next row
        ArgumentPacker.AddFooter1Indexed(StringTable.GetString(1665927), 0, header, 0)
        ' resultChoice 1 adds two fixed notes. Any other value appends value3 and value4, the
        ' summary pair the caller passed for this table, to two labels.
        If resultChoice = 1 Then
            ArgumentPacker.AddFooter1Indexed("", 0, header, 0)
            ArgumentPacker.AddFooter1Indexed(StringTable.GetString(1664027), 0, header, 0)
            ArgumentPacker.AddFooter1Indexed(StringTable.GetString(1664245), 0, header, 0)
        Else
            ArgumentPacker.AddFooter1Indexed("", 0, header, 0)
            ArgumentPacker.AddFooter1Indexed(StringTable.GetString(1664507) & value3, 0, header, 0)
            ArgumentPacker.AddFooter1Indexed(StringTable.GetString(1670327) & value4, 0, header, 0)
        End If
        ' The table is closed with a fixed layout of single-precision table constants, the same
        ' for every design.
        ArgumentPacker.FinishReportTable(header, 1, -1, "", "", 0, PASS_2025.Enums._Precision.Zero, ConstantTable2.ConstantSingleValue(0), ConstantTable2.ConstantSingleValue(1), ConstantTable2.ConstantSingleValue(2), 1, ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(1), ConstantTable2.ConstantSingleValue(1), ConstantTable2.ConstantSingleValue(1), ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(2))
    End Sub
    ''' <summary>
    ''' Returns an empty string when count is at most limit. Otherwise it formats value with the
    ''' pattern, unless value equals the table constant; in that case neither branch assigns, and
    ''' the String default Nothing is returned.
    ''' </summary>
    Private Function FormatIfAbove(ByRef count As Integer, ByRef limit As Integer, ByRef value As Double, ByRef formatText As String) As String
        If count <= limit Then
            FormatIfAbove = ""
        ElseIf value <> ConstantTable2.ConstantKeyValue(9) Then
            FormatIfAbove = TextFormatter.FormatWithPattern(value, formatText)
        End If
    End Function
    ''' <summary>
    ''' Sets LineUpDown flags 2 to 5 of the chart parameters from the design and the hypothesis.
    ''' Flags 2 and 3 appear only for designs 1 to 6, and flags 4 and 5 only for designs 4 to 9.
    ''' Paired flags take opposite values, and AlternativeHypo 1 and 2 give mirror settings. Designs
    ''' 2, 5 and 8 ignore the hypothesis, and elsewhere a hypothesis other than 1 or 2 leaves the
    ''' flags untouched.
    ''' </summary>
    Private Sub SetLineDirections(ByRef parms As ChartModel.SpInParmsType, ByRef looks() As LookType)
        With parms.GSParms
            Select Case looks(0).GSDesign
                Case 1
                    Select Case looks(0).AlternativeHypo
                        Case 1
                            .LineUpDown(2) = 0
                        Case 2
                            .LineUpDown(2) = 1
                    End Select
                Case 2
                    .LineUpDown(2) = 1
                    .LineUpDown(3) = 0
                Case 3
                    Select Case looks(0).AlternativeHypo
                        Case 1
                            .LineUpDown(2) = 0
                            .LineUpDown(3) = 1
                        Case 2
                            .LineUpDown(2) = 1
                            .LineUpDown(3) = 0
                    End Select
                Case 4
                    Select Case looks(0).AlternativeHypo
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
                    Select Case looks(0).AlternativeHypo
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
                    Select Case looks(0).AlternativeHypo
                        Case 1
                            .LineUpDown(4) = 1
                        Case 2
                            .LineUpDown(4) = 0
                    End Select
                Case 8
                    .LineUpDown(4) = 0
                    .LineUpDown(5) = 1
                Case 9
                    Select Case looks(0).AlternativeHypo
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
    ''' Copies design-level settings from one look to another, but not per-stage sample or
    ''' information data. Spending functions go through CopySpendingFunction, and then
    ''' AllocateSpendingArrays runs on all four records of both looks, each sized by its own
    ''' NumStages. The two sizes match because NumStages was just copied.
    ''' </summary>
    Private Sub CopyLookSettings(ByRef source As LookType, ByRef target As LookType)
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
