' Builds a group-sequential design for two means from the panel settings and writes its reports.
' CalculateDesign reads formats, design type, alternative and spending settings from the panel
' array. It fills a template look at index ConstantHashValue(0) with means, sigmas, sample sizes
' and information fractions, and copies that look's settings to one look per stage. The design is
' handled in nine branches, numbered by GSDesign minus ConstantHashValue(1). In each branch the
' looks are cloned into working sets for efficacy, harm and futility, bounds are built on the
' clones, and the results are mapped back onto the template's four spending functions. Two jcp
' passes then give power and achieved alpha, and jcf, the optional report sections, plots and two
' summary reports run in a fixed order on a shared heading.
Partial Module GroupSequentialDesigner5

    ''' <summary>
    ''' Runs one design calculation from panel input to finished report. Almost every parameter is
    ''' ByRef, so power, achievedAlpha, the looks array, format strings, table flags, addCounts,
    ''' plotFlags, numStages and errorMessage all reach the caller through it. The method returns
    ''' early in two cases: when errorMessage is non-empty after the qnz calls, and when
    ''' information-fraction normalisation fails. Both returns leave looks partly built and write no
    ''' report. When searchMode is non-zero it can also return right after the power pass, before
    ''' the alpha pass and the reports. The panel must hold entries at every ConstantHashValue index
    ''' read below.
    ''' </summary>
    Private Sub CalculateDesign(ByRef searchMode As Integer, ByRef targetValue As Double, ByRef searchDirection As Integer, ByRef calcPoint As Integer, ByRef mean1 As Double, ByRef mean2 As Double, ByRef margin As Double, ByRef sigma1 As Double, ByRef sigma2 As Double, ByRef alpha As Double, ByRef n1 As Double, ByRef n2 As Double, ByRef alphaFirst As Double, ByRef alphaSecond As Double, ByRef powerFirst As Double, ByRef powerSecond As Double, ByRef power As Double, ByRef achievedAlpha As Double, ByRef boundInfinity As Double, ByRef formatDigits As Double, ByRef designMean1 As Double, ByRef looks() As BoundaryCalculator.LookType, ByRef numStages As Integer, ByRef lookStart As Integer, ByRef lookIndex As Integer, ByRef lookCount As Integer, ByRef pointCount As Integer, ByRef runTime As Double, ByRef runTimeFlag As Boolean, ByRef addCounts() As Integer, ByRef plotFlags() As Integer, ByRef errorMessage As String, ByRef spendingMode As Integer, ByRef showStageTable As Integer, ByRef showSpendingTable As Integer, ByRef showDetailTable As Integer, ByRef showSampleSizeTable As Integer, ByRef showBoundaryTable As Integer, ByRef showFutilityTable As Integer, ByRef panel() As PassStructures.PanelObjType, ByRef rowData() As Object, ByRef plotIndex As Integer, ByRef status As Integer, ByRef sections() As PassStructures.SectionListType, ByRef boundSign As Integer, ByRef outputSide As Integer, ByRef formatMargin As String, ByRef formatPower As String, ByRef formatSampleSize As String, ByRef formatAlpha As String, ByRef formatBoundary As String, ByRef formatMean As String, ByRef formatDelta As String, ByRef formatSigma As String, ByRef formatRatio As String, ByRef formatSpent As String, ByRef formatNominal As String, ByRef testAlpha As Double, ByRef testBeta As Double, ByRef plotNames() As String, ByRef subjects() As BoundaryCalculator.GSSubjectType, ByRef design As BoundaryCalculator.GroupSequentialType, ByRef meanInfo As BoundaryCalculator.GSMeanType, ByRef rulers() As PassStructures.RulerType, ByRef panelForm As PASS_2025.PanelFrm, ByRef heading As PassStructures.HeType)
        Dim resultUpper As Double, resultLower As Double
        Dim powerTable(,) As Object, alphaTable(,) As Object
        Dim powerDetail1 As Double, powerDetail2 As Double, alphaDetail1 As Double, alphaDetail2 As Double
        Dim stage As Integer, stage2 As Integer, copyIndex As Integer
        Dim betaLevel As Double
        Dim rowCounter As Integer
        Dim count1 As Integer, count2 As Integer
        Dim values1 As Double(), values2 As Double()
        Dim message1 As String, message2 As String, text1 As String, text2 As String
        Dim infoSource As Object
        Dim normalizeStatus As Integer
        ' The stage count is read once from the panel. Every per-stage array below is sized from
        ' it, and the template look's NumStages is later set to the same value, so the two counts
        ' agree for the rest of the run.
        Dim numberOfStages As Integer = CInt(panel(ConstantTable2.ConstantHashValue(1637)).ValueArray(ConstantTable2.ConstantHashValue(0)))

        ' Creates the template look at ConstantHashValue(0), the stage looks after it, and one
        ' further slot. The clone loops in the boundary branches run from ConstantHashValue(0)
        ' through numStages + ConstantHashValue(1), so the upper bound of this array must reach
        ' that index. Creating a new array here discards whatever array the caller passed in.
        looks = New BoundaryCalculator.LookType(numberOfStages + ConstantTable2.ConstantHashValue(1) + ConstantTable2.ConstantHashValue(1) - 1) {}
        ' boundInfinity is the magnitude that the overlap tests in branches 5 and 8 compare
        ' absolute lower bounds against. A bound whose absolute value equals it counts as
        ' unbounded and ends that stage scan. It is also passed to jcp, the report writers and the
        ' plot code.
        boundInfinity = ConstantTable2.ConstantKeyValue(20)
        ' Each format string comes from one panel entry plus formatDigits. formatDigits is
        ' assigned further down, so all of these calls use the value the caller passed in.
        formatMean = TextFormatter.BuildNumberFormat(panel(ConstantTable2.ConstantHashValue(1711)).ValueArray(ConstantTable2.ConstantHashValue(0)), formatDigits)
        formatSampleSize = TextFormatter.BuildNumberFormat(panel(ConstantTable2.ConstantHashValue(1712)).ValueArray(ConstantTable2.ConstantHashValue(0)), formatDigits)
        formatRatio = TextFormatter.BuildNumberFormat(panel(ConstantTable2.ConstantHashValue(2076)).ValueArray(ConstantTable2.ConstantHashValue(0)), formatDigits)
        formatSpent = TextFormatter.BuildNumberFormat(panel(ConstantTable2.ConstantHashValue(1814)).ValueArray(ConstantTable2.ConstantHashValue(0)), formatDigits)
        formatSigma = TextFormatter.BuildNumberFormat(panel(ConstantTable2.ConstantHashValue(1264)).ValueArray(ConstantTable2.ConstantHashValue(0)), formatDigits)
        formatPower = TextFormatter.BuildNumberFormat(panel(ConstantTable2.ConstantHashValue(1713)).ValueArray(ConstantTable2.ConstantHashValue(0)), formatDigits)
        formatBoundary = TextFormatter.BuildNumberFormat(panel(ConstantTable2.ConstantHashValue(1714)).ValueArray(ConstantTable2.ConstantHashValue(0)), formatDigits)
        formatMargin = TextFormatter.BuildNumberFormat(panel(ConstantTable2.ConstantHashValue(1715)).ValueArray(ConstantTable2.ConstantHashValue(0)), formatDigits)
        formatDelta = TextFormatter.BuildNumberFormat(panel(ConstantTable2.ConstantHashValue(1718)).ValueArray(ConstantTable2.ConstantHashValue(0)), formatDigits)
        formatAlpha = TextFormatter.BuildNumberFormat(panel(ConstantTable2.ConstantHashValue(1716)).ValueArray(ConstantTable2.ConstantHashValue(0)), formatDigits)
        formatNominal = TextFormatter.BuildNumberFormat(panel(ConstantTable2.ConstantHashValue(1717)).ValueArray(ConstantTable2.ConstantHashValue(0)), formatDigits)
        ' tType is set before meanInfo is passed on; ComputeStageInformation and jcf both receive
        ' it.
        meanInfo.tType = ConstantTable2.ConstantHashValue(0)
        ' boundSign is read straight from the panel. In branch 2 a value of 0 negates the clone's
        ' upper bound when storing it as the efficacy or harm lower bound; any other value stores
        ' it unchanged. The report writers also use it to choose how many sections to write.
        boundSign = CInt(panel(ConstantTable2.ConstantHashValue(1652)).ValueArray(ConstantTable2.ConstantHashValue(0)))
        ' GSDesign is first stored as the panel value plus ConstantHashValue(1). The Select below
        ' subtracts ConstantHashValue(1) again, so it switches on the raw panel choice.
        looks(ConstantTable2.ConstantHashValue(0)).GSDesign = CInt(panel(ConstantTable2.ConstantHashValue(1645)).ValueArray(ConstantTable2.ConstantHashValue(0)) + ConstantTable2.ConstantHashValue(1))
        ' Maps the three raw panel choices 0, 1 and 2 to the design codes ConstantHashValue(1),
        ' ConstantHashValue(7) and ConstantHashValue(6). Any other raw value keeps panel value
        ' plus ConstantHashValue(1). Every later Select on GSDesign minus ConstantHashValue(1)
        ' sees the remapped code, so this mapping decides which of the nine branches the rest of
        ' the run takes.
        Select Case looks(ConstantTable2.ConstantHashValue(0)).GSDesign - ConstantTable2.ConstantHashValue(1)
            Case 0
                looks(ConstantTable2.ConstantHashValue(0)).GSDesign = ConstantTable2.ConstantHashValue(1)
            Case 1
                looks(ConstantTable2.ConstantHashValue(0)).GSDesign = ConstantTable2.ConstantHashValue(7)
            Case 2
                looks(ConstantTable2.ConstantHashValue(0)).GSDesign = ConstantTable2.ConstantHashValue(6)
        End Select

        ' A panel count below ConstantHashValue(2) is replaced by ConstantHashValue(541).
        ' pointCount then goes to both jcp passes and is printed in each summary heading.
        pointCount = CInt(panel(ConstantTable2.ConstantHashValue(1695)).ValueArray(ConstantTable2.ConstantHashValue(0)))
        If pointCount < ConstantTable2.ConstantHashValue(2) Then
            pointCount = ConstantTable2.ConstantHashValue(541)
        End If
        ' outputSide decides which of the two jcp results becomes power and achievedAlpha.
        ' WriteSummaryReport also uses it to choose its footer.
        outputSide = CInt(panel(ConstantTable2.ConstantHashValue(1699)).ValueArray(ConstantTable2.ConstantHashValue(0)))
        ' The show flags only gate report sections at the end of the method. Each section is
        ' written when its flag differs from ConstantHashValue(0).
        showStageTable = CInt(panel(ConstantTable2.ConstantHashValue(1703)).ValueArray(ConstantTable2.ConstantHashValue(0)))
        showDetailTable = CInt(panel(ConstantTable2.ConstantHashValue(1704)).ValueArray(ConstantTable2.ConstantHashValue(0)))
        showSpendingTable = CInt(panel(ConstantTable2.ConstantHashValue(2074)).ValueArray(ConstantTable2.ConstantHashValue(0)))
        showSampleSizeTable = CInt(panel(ConstantTable2.ConstantHashValue(1705)).ValueArray(ConstantTable2.ConstantHashValue(0)))
        showBoundaryTable = CInt(panel(ConstantTable2.ConstantHashValue(1706)).ValueArray(ConstantTable2.ConstantHashValue(0)))
        showFutilityTable = CInt(panel(ConstantTable2.ConstantHashValue(1707)).ValueArray(ConstantTable2.ConstantHashValue(0)))

        ' The nine branches fall into three groups. Branches 0, 3 and 6 read the alternative from
        ' panel entry ConstantHashValue(670) and use spendingMode ConstantHashValue(1). Branches
        ' 1, 4 and 7 fix the alternative at ConstantHashValue(0) and use spendingMode
        ' ConstantHashValue(2). Branches 2, 5 and 8 read it from entry ConstantHashValue(1649) and
        ' use spendingMode ConstantHashValue(2). Panel choices are again shifted by
        ' ConstantHashValue(1). spendingMode is then passed to every qnz call below.
        Select Case looks(ConstantTable2.ConstantHashValue(0)).GSDesign - ConstantTable2.ConstantHashValue(1)
            Case 0
                looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo = CInt(panel(ConstantTable2.ConstantHashValue(670)).ValueArray(ConstantTable2.ConstantHashValue(0)) + ConstantTable2.ConstantHashValue(1))
                spendingMode = ConstantTable2.ConstantHashValue(1)
            Case 1
                looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo = ConstantTable2.ConstantHashValue(0)
                spendingMode = ConstantTable2.ConstantHashValue(2)
            Case 2
                looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo = CInt(panel(ConstantTable2.ConstantHashValue(1649)).ValueArray(ConstantTable2.ConstantHashValue(0)) + ConstantTable2.ConstantHashValue(1))
                spendingMode = ConstantTable2.ConstantHashValue(2)
            Case 3
                looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo = CInt(panel(ConstantTable2.ConstantHashValue(670)).ValueArray(ConstantTable2.ConstantHashValue(0)) + ConstantTable2.ConstantHashValue(1))
                spendingMode = ConstantTable2.ConstantHashValue(1)
            Case 4
                looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo = ConstantTable2.ConstantHashValue(0)
                spendingMode = ConstantTable2.ConstantHashValue(2)
            Case 5
                looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo = CInt(panel(ConstantTable2.ConstantHashValue(1649)).ValueArray(ConstantTable2.ConstantHashValue(0)) + ConstantTable2.ConstantHashValue(1))
                spendingMode = ConstantTable2.ConstantHashValue(2)
            Case 6
                looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo = CInt(panel(ConstantTable2.ConstantHashValue(670)).ValueArray(ConstantTable2.ConstantHashValue(0)) + ConstantTable2.ConstantHashValue(1))
                spendingMode = ConstantTable2.ConstantHashValue(1)
            Case 7
                looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo = ConstantTable2.ConstantHashValue(0)
                spendingMode = ConstantTable2.ConstantHashValue(2)
            Case 8
                looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo = CInt(panel(ConstantTable2.ConstantHashValue(1649)).ValueArray(ConstantTable2.ConstantHashValue(0)) + ConstantTable2.ConstantHashValue(1))
                spendingMode = ConstantTable2.ConstantHashValue(2)
        End Select
        ' The Hold copy keeps the user's alternative. CopyEfficacyLooks and its siblings overwrite
        ' AlternativeHypo on the clones, and the restore loops in branches 2 to 8 write this Hold
        ' value back.
        looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypoHold = looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo
        ' The case labels here are literals. An AlternativeHypo outside 0, 1 and 2 leaves Sides
        ' and AltHypoStr as they were. Alternative 0 gets Sides ConstantKeyValue(8), which is also
        ' the divisor that branches 2, 4, 5, 7 and 8 pass to the Copy helpers; alternatives 1 and
        ' 2 get ConstantKeyValue(0).
        Select Case looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo
            Case 0
                looks(ConstantTable2.ConstantHashValue(0)).Sides = ConstantTable2.ConstantKeyValue(8)
                looks(ConstantTable2.ConstantHashValue(0)).AltHypoStr = StringTable.GetString(812576)
            Case 1
                looks(ConstantTable2.ConstantHashValue(0)).Sides = ConstantTable2.ConstantKeyValue(0)
                looks(ConstantTable2.ConstantHashValue(0)).AltHypoStr = StringTable.GetString(812551)
            Case 2
                looks(ConstantTable2.ConstantHashValue(0)).Sides = ConstantTable2.ConstantKeyValue(0)
                looks(ConstantTable2.ConstantHashValue(0)).AltHypoStr = StringTable.GetString(812824)
        End Select
        ' Three design codes replace the alternative text with one shared string. Sides is not
        ' touched, so it keeps the value the previous Select derived from AlternativeHypo.
        Select Case looks(ConstantTable2.ConstantHashValue(0)).GSDesign
            Case ConstantTable2.ConstantHashValue(12)
                looks(ConstantTable2.ConstantHashValue(0)).AltHypoStr = StringTable.GetString(812813)
            Case ConstantTable2.ConstantHashValue(8)
                looks(ConstantTable2.ConstantHashValue(0)).AltHypoStr = StringTable.GetString(812813)
            Case ConstantTable2.ConstantHashValue(25)
                looks(ConstantTable2.ConstantHashValue(0)).AltHypoStr = StringTable.GetString(812813)
        End Select

        ' Fills the template's effect fields. DeltaDesign is Mean1Design minus Mean2Design, so
        ' means 10 and 8 give 2, and DeltaData starts from the same difference. The single Del
        ' entry holds that difference and both means.
        With looks(ConstantTable2.ConstantHashValue(0))
            .Mean1Design = mean1
            .Mean2Design = mean2
            .NoninferiorityMargin = margin
            .DeltaDesign = .Mean1Design - .Mean2Design
            .DeltaData = .DeltaDesign
            count1 = ConstantTable2.ConstantHashValue(0)
            count2 = ConstantTable2.ConstantHashValue(0)
            values1 = New Double(ConstantTable2.ConstantHashValue(2) - 1) {}
            values2 = New Double(ConstantTable2.ConstantHashValue(2) - 1) {}
            message1 = ""
            message2 = ""
            text1 = CStr(panel(ConstantTable2.ConstantHashValue(1987)).ValueArray(ConstantTable2.ConstantHashValue(0)))
            text2 = CStr(panel(ConstantTable2.ConstantHashValue(1988)).ValueArray(ConstantTable2.ConstantHashValue(0)))
            DelimitedTextParser.ParseNumbersInRange(text1, StringTable.GetString(809097), ConstantTable2.ConstantKeyValue(140), ConstantTable2.ConstantKeyValue(141), count1, values1, message1)
            DelimitedTextParser.ParseNumbersInRange(text2, StringTable.GetString(809097), ConstantTable2.ConstantKeyValue(140), ConstantTable2.ConstantKeyValue(141), count2, values2, message2)
            ' Del gets an upper bound derived from NumDels and is filled at index
            ' ConstantHashValue(1). Every boundary branch reads its results from
            ' Del(ConstantHashValue(1)) of the clones. WriteSummaryReport reads this entry's
            ' moments and Delta for its heading.
            .iDelRptId = ConstantTable2.ConstantHashValue(1)
            .NumDels = ConstantTable2.ConstantHashValue(1)
            .Del = New BoundaryCalculator.PowerSpendType(.NumDels + ConstantTable2.ConstantHashValue(1) - 1) {}
            .Del(ConstantTable2.ConstantHashValue(1)).Delta = .DeltaDesign
            .Del(ConstantTable2.ConstantHashValue(1)).FirstMoment = .Mean1Design
            .Del(ConstantTable2.ConstantHashValue(1)).SecondMoment = .Mean2Design
            .DelDesignFlag = ConstantTable2.ConstantHashValue(1)
        End With
        looks(ConstantTable2.ConstantHashValue(0)).Delta = looks(ConstantTable2.ConstantHashValue(0)).DeltaDesign
        designMean1 = mean1
        ' This value goes back to the caller through the ByRef parameter only. The format strings
        ' for this run were already built from the incoming value.
        formatDigits = ConstantTable2.ConstantKeyValue(5)
        ' NumStages on the template bounds FillStageSigmas, ComputeStageInformation, the
        ' CopyLookSettings loop and the per-stage remapping loops in every branch.
        looks(ConstantTable2.ConstantHashValue(0)).NumStages = numberOfStages

        ' Each branch hands qnz one of the template's four spending fields per call, together with
        ' the panel settings for that boundary. Every branch starts with the efficacy call.
        ' Branches 2, 5 and 8 add a harm call, branches 3 to 8 add a futility-efficacy call using
        ' betaLevel, and branches 5 and 8 add a futility-harm call. Branches 0 and 1 make
        ' identical calls. Branches 6 to 8 pass entry ConstantHashValue(1681) to the efficacy call
        ' where branches 0 to 5 pass ConstantHashValue(1664).
        Select Case looks(ConstantTable2.ConstantHashValue(0)).GSDesign - ConstantTable2.ConstantHashValue(1)
            Case 0
                BoundaryCalculator.qnz(boundSign, ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(0), panel(ConstantTable2.ConstantHashValue(1656)), panel(ConstantTable2.ConstantHashValue(1658)), panel(ConstantTable2.ConstantHashValue(1660)), panel(ConstantTable2.ConstantHashValue(1662)), alpha, panel(ConstantTable2.ConstantHashValue(1666)), panel(ConstantTable2.ConstantHashValue(0)), panel(ConstantTable2.ConstantHashValue(0)), panel(ConstantTable2.ConstantHashValue(1664)), looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo, looks(ConstantTable2.ConstantHashValue(0)).NumStages, looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending, spendingMode, errorMessage)
            Case 1
                BoundaryCalculator.qnz(boundSign, ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(0), panel(ConstantTable2.ConstantHashValue(1656)), panel(ConstantTable2.ConstantHashValue(1658)), panel(ConstantTable2.ConstantHashValue(1660)), panel(ConstantTable2.ConstantHashValue(1662)), alpha, panel(ConstantTable2.ConstantHashValue(1666)), panel(ConstantTable2.ConstantHashValue(0)), panel(ConstantTable2.ConstantHashValue(0)), panel(ConstantTable2.ConstantHashValue(1664)), looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo, looks(ConstantTable2.ConstantHashValue(0)).NumStages, looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending, spendingMode, errorMessage)
            Case 2
                BoundaryCalculator.qnz(boundSign, ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(0), panel(ConstantTable2.ConstantHashValue(1656)), panel(ConstantTable2.ConstantHashValue(1658)), panel(ConstantTable2.ConstantHashValue(1660)), panel(ConstantTable2.ConstantHashValue(1662)), alpha, panel(ConstantTable2.ConstantHashValue(1666)), panel(ConstantTable2.ConstantHashValue(0)), panel(ConstantTable2.ConstantHashValue(0)), panel(ConstantTable2.ConstantHashValue(1664)), looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo, looks(ConstantTable2.ConstantHashValue(0)).NumStages, looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending, spendingMode, errorMessage)
                BoundaryCalculator.qnz(boundSign, ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1), panel(ConstantTable2.ConstantHashValue(1668)), panel(ConstantTable2.ConstantHashValue(1669)), panel(ConstantTable2.ConstantHashValue(1670)), panel(ConstantTable2.ConstantHashValue(1671)), alpha, panel(ConstantTable2.ConstantHashValue(1673)), panel(ConstantTable2.ConstantHashValue(0)), panel(ConstantTable2.ConstantHashValue(0)), panel(ConstantTable2.ConstantHashValue(1672)), looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo, looks(ConstantTable2.ConstantHashValue(0)).NumStages, looks(ConstantTable2.ConstantHashValue(0)).BoundaryHarmSpending, spendingMode, errorMessage)
            Case 3
                ' betaLevel is read through GetNumberNormalized from panel entry
                ' ConstantHashValue(1675). testBeta is read from the same entry later, so the
                ' futility qnz calls and the futility reports use the same level.
                betaLevel = NumericHelpers.GetNumberNormalized(panel(ConstantTable2.ConstantHashValue(1675)).ValueArray(ConstantTable2.ConstantHashValue(0)))
                BoundaryCalculator.qnz(boundSign, ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(0), panel(ConstantTable2.ConstantHashValue(1656)), panel(ConstantTable2.ConstantHashValue(1658)), panel(ConstantTable2.ConstantHashValue(1660)), panel(ConstantTable2.ConstantHashValue(1662)), alpha, panel(ConstantTable2.ConstantHashValue(1666)), panel(ConstantTable2.ConstantHashValue(0)), panel(ConstantTable2.ConstantHashValue(0)), panel(ConstantTable2.ConstantHashValue(1664)), looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo, looks(ConstantTable2.ConstantHashValue(0)).NumStages, looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending, spendingMode, errorMessage)
                ' The futility call passes betaLevel where the efficacy call passes alpha, and
                ' ConstantHashValue(2) as its first two constant arguments. It also passes three
                ' panel entries where the efficacy call passes ConstantHashValue(0) twice.
                BoundaryCalculator.qnz(boundSign, ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(2), panel(ConstantTable2.ConstantHashValue(1676)), panel(ConstantTable2.ConstantHashValue(1678)), panel(ConstantTable2.ConstantHashValue(1679)), panel(ConstantTable2.ConstantHashValue(1680)), betaLevel, panel(ConstantTable2.ConstantHashValue(1682)), panel(ConstantTable2.ConstantHashValue(1683)), panel(ConstantTable2.ConstantHashValue(1692)), panel(ConstantTable2.ConstantHashValue(1681)), looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo, looks(ConstantTable2.ConstantHashValue(0)).NumStages, looks(ConstantTable2.ConstantHashValue(0)).BoundaryFutilityEfficacySpending, spendingMode, errorMessage)
            Case 4
                betaLevel = NumericHelpers.GetNumberNormalized(panel(ConstantTable2.ConstantHashValue(1675)).ValueArray(ConstantTable2.ConstantHashValue(0)))
                BoundaryCalculator.qnz(boundSign, ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(0), panel(ConstantTable2.ConstantHashValue(1656)), panel(ConstantTable2.ConstantHashValue(1658)), panel(ConstantTable2.ConstantHashValue(1660)), panel(ConstantTable2.ConstantHashValue(1662)), alpha, panel(ConstantTable2.ConstantHashValue(1666)), panel(ConstantTable2.ConstantHashValue(0)), panel(ConstantTable2.ConstantHashValue(0)), panel(ConstantTable2.ConstantHashValue(1664)), looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo, looks(ConstantTable2.ConstantHashValue(0)).NumStages, looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending, spendingMode, errorMessage)
                BoundaryCalculator.qnz(boundSign, ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(2), panel(ConstantTable2.ConstantHashValue(1676)), panel(ConstantTable2.ConstantHashValue(1678)), panel(ConstantTable2.ConstantHashValue(1679)), panel(ConstantTable2.ConstantHashValue(1680)), betaLevel, panel(ConstantTable2.ConstantHashValue(1682)), panel(ConstantTable2.ConstantHashValue(1683)), panel(ConstantTable2.ConstantHashValue(1692)), panel(ConstantTable2.ConstantHashValue(1681)), looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo, looks(ConstantTable2.ConstantHashValue(0)).NumStages, looks(ConstantTable2.ConstantHashValue(0)).BoundaryFutilityEfficacySpending, spendingMode, errorMessage)
            Case 5
                betaLevel = NumericHelpers.GetNumberNormalized(panel(ConstantTable2.ConstantHashValue(1675)).ValueArray(ConstantTable2.ConstantHashValue(0)))
                BoundaryCalculator.qnz(boundSign, ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(0), panel(ConstantTable2.ConstantHashValue(1656)), panel(ConstantTable2.ConstantHashValue(1658)), panel(ConstantTable2.ConstantHashValue(1660)), panel(ConstantTable2.ConstantHashValue(1662)), alpha, panel(ConstantTable2.ConstantHashValue(1666)), panel(ConstantTable2.ConstantHashValue(0)), panel(ConstantTable2.ConstantHashValue(0)), panel(ConstantTable2.ConstantHashValue(1664)), looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo, looks(ConstantTable2.ConstantHashValue(0)).NumStages, looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending, spendingMode, errorMessage)
                BoundaryCalculator.qnz(boundSign, ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1), panel(ConstantTable2.ConstantHashValue(1668)), panel(ConstantTable2.ConstantHashValue(1669)), panel(ConstantTable2.ConstantHashValue(1670)), panel(ConstantTable2.ConstantHashValue(1671)), alpha, panel(ConstantTable2.ConstantHashValue(1673)), panel(ConstantTable2.ConstantHashValue(0)), panel(ConstantTable2.ConstantHashValue(0)), panel(ConstantTable2.ConstantHashValue(1672)), looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo, looks(ConstantTable2.ConstantHashValue(0)).NumStages, looks(ConstantTable2.ConstantHashValue(0)).BoundaryHarmSpending, spendingMode, errorMessage)
                BoundaryCalculator.qnz(boundSign, ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(2), panel(ConstantTable2.ConstantHashValue(1676)), panel(ConstantTable2.ConstantHashValue(1678)), panel(ConstantTable2.ConstantHashValue(1679)), panel(ConstantTable2.ConstantHashValue(1680)), betaLevel, panel(ConstantTable2.ConstantHashValue(1682)), panel(ConstantTable2.ConstantHashValue(1683)), panel(ConstantTable2.ConstantHashValue(1692)), panel(ConstantTable2.ConstantHashValue(1681)), looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo, looks(ConstantTable2.ConstantHashValue(0)).NumStages, looks(ConstantTable2.ConstantHashValue(0)).BoundaryFutilityEfficacySpending, spendingMode, errorMessage)
                ' Differs from the futility-efficacy call only in its panel entries, the constant
                ' ConstantHashValue(12), and its target field, BoundaryFutilityHarmSpending.
                BoundaryCalculator.qnz(boundSign, ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(12), panel(ConstantTable2.ConstantHashValue(1685)), panel(ConstantTable2.ConstantHashValue(1686)), panel(ConstantTable2.ConstantHashValue(1687)), panel(ConstantTable2.ConstantHashValue(1688)), betaLevel, panel(ConstantTable2.ConstantHashValue(1690)), panel(ConstantTable2.ConstantHashValue(1691)), panel(ConstantTable2.ConstantHashValue(1692)), panel(ConstantTable2.ConstantHashValue(1689)), looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo, looks(ConstantTable2.ConstantHashValue(0)).NumStages, looks(ConstantTable2.ConstantHashValue(0)).BoundaryFutilityHarmSpending, spendingMode, errorMessage)
            Case 6
                betaLevel = NumericHelpers.GetNumberNormalized(panel(ConstantTable2.ConstantHashValue(1675)).ValueArray(ConstantTable2.ConstantHashValue(0)))
                BoundaryCalculator.qnz(boundSign, ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(0), panel(ConstantTable2.ConstantHashValue(1656)), panel(ConstantTable2.ConstantHashValue(1658)), panel(ConstantTable2.ConstantHashValue(1660)), panel(ConstantTable2.ConstantHashValue(1662)), alpha, panel(ConstantTable2.ConstantHashValue(1666)), panel(ConstantTable2.ConstantHashValue(0)), panel(ConstantTable2.ConstantHashValue(0)), panel(ConstantTable2.ConstantHashValue(1681)), looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo, looks(ConstantTable2.ConstantHashValue(0)).NumStages, looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending, spendingMode, errorMessage)
                BoundaryCalculator.qnz(boundSign, ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(2), panel(ConstantTable2.ConstantHashValue(1676)), panel(ConstantTable2.ConstantHashValue(1678)), panel(ConstantTable2.ConstantHashValue(1679)), panel(ConstantTable2.ConstantHashValue(1680)), betaLevel, panel(ConstantTable2.ConstantHashValue(1682)), panel(ConstantTable2.ConstantHashValue(1683)), panel(ConstantTable2.ConstantHashValue(1692)), panel(ConstantTable2.ConstantHashValue(1681)), looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo, looks(ConstantTable2.ConstantHashValue(0)).NumStages, looks(ConstantTable2.ConstantHashValue(0)).BoundaryFutilityEfficacySpending, spendingMode, errorMessage)
            Case 7
                betaLevel = NumericHelpers.GetNumberNormalized(panel(ConstantTable2.ConstantHashValue(1675)).ValueArray(ConstantTable2.ConstantHashValue(0)))
                BoundaryCalculator.qnz(boundSign, ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(0), panel(ConstantTable2.ConstantHashValue(1656)), panel(ConstantTable2.ConstantHashValue(1658)), panel(ConstantTable2.ConstantHashValue(1660)), panel(ConstantTable2.ConstantHashValue(1662)), alpha, panel(ConstantTable2.ConstantHashValue(1666)), panel(ConstantTable2.ConstantHashValue(0)), panel(ConstantTable2.ConstantHashValue(0)), panel(ConstantTable2.ConstantHashValue(1681)), looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo, looks(ConstantTable2.ConstantHashValue(0)).NumStages, looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending, spendingMode, errorMessage)
                BoundaryCalculator.qnz(boundSign, ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(2), panel(ConstantTable2.ConstantHashValue(1676)), panel(ConstantTable2.ConstantHashValue(1678)), panel(ConstantTable2.ConstantHashValue(1679)), panel(ConstantTable2.ConstantHashValue(1680)), betaLevel, panel(ConstantTable2.ConstantHashValue(1682)), panel(ConstantTable2.ConstantHashValue(1683)), panel(ConstantTable2.ConstantHashValue(1692)), panel(ConstantTable2.ConstantHashValue(1681)), looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo, looks(ConstantTable2.ConstantHashValue(0)).NumStages, looks(ConstantTable2.ConstantHashValue(0)).BoundaryFutilityEfficacySpending, spendingMode, errorMessage)
            Case 8
                betaLevel = NumericHelpers.GetNumberNormalized(panel(ConstantTable2.ConstantHashValue(1675)).ValueArray(ConstantTable2.ConstantHashValue(0)))
                BoundaryCalculator.qnz(boundSign, ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(0), panel(ConstantTable2.ConstantHashValue(1656)), panel(ConstantTable2.ConstantHashValue(1658)), panel(ConstantTable2.ConstantHashValue(1660)), panel(ConstantTable2.ConstantHashValue(1662)), alpha, panel(ConstantTable2.ConstantHashValue(1666)), panel(ConstantTable2.ConstantHashValue(0)), panel(ConstantTable2.ConstantHashValue(0)), panel(ConstantTable2.ConstantHashValue(1681)), looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo, looks(ConstantTable2.ConstantHashValue(0)).NumStages, looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending, spendingMode, errorMessage)
                BoundaryCalculator.qnz(boundSign, ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1), panel(ConstantTable2.ConstantHashValue(1668)), panel(ConstantTable2.ConstantHashValue(1669)), panel(ConstantTable2.ConstantHashValue(1670)), panel(ConstantTable2.ConstantHashValue(1671)), alpha, panel(ConstantTable2.ConstantHashValue(1673)), panel(ConstantTable2.ConstantHashValue(0)), panel(ConstantTable2.ConstantHashValue(0)), panel(ConstantTable2.ConstantHashValue(1689)), looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo, looks(ConstantTable2.ConstantHashValue(0)).NumStages, looks(ConstantTable2.ConstantHashValue(0)).BoundaryHarmSpending, spendingMode, errorMessage)
                BoundaryCalculator.qnz(boundSign, ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(2), panel(ConstantTable2.ConstantHashValue(1676)), panel(ConstantTable2.ConstantHashValue(1678)), panel(ConstantTable2.ConstantHashValue(1679)), panel(ConstantTable2.ConstantHashValue(1680)), betaLevel, panel(ConstantTable2.ConstantHashValue(1682)), panel(ConstantTable2.ConstantHashValue(1683)), panel(ConstantTable2.ConstantHashValue(1692)), panel(ConstantTable2.ConstantHashValue(1681)), looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo, looks(ConstantTable2.ConstantHashValue(0)).NumStages, looks(ConstantTable2.ConstantHashValue(0)).BoundaryFutilityEfficacySpending, spendingMode, errorMessage)
                BoundaryCalculator.qnz(boundSign, ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(12), panel(ConstantTable2.ConstantHashValue(1685)), panel(ConstantTable2.ConstantHashValue(1686)), panel(ConstantTable2.ConstantHashValue(1687)), panel(ConstantTable2.ConstantHashValue(1688)), betaLevel, panel(ConstantTable2.ConstantHashValue(1690)), panel(ConstantTable2.ConstantHashValue(1691)), panel(ConstantTable2.ConstantHashValue(1692)), panel(ConstantTable2.ConstantHashValue(1689)), looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo, looks(ConstantTable2.ConstantHashValue(0)).NumStages, looks(ConstantTable2.ConstantHashValue(0)).BoundaryFutilityHarmSpending, spendingMode, errorMessage)
        End Select
        ' errorMessage is checked only once the whole branch has run, so every qnz call in the
        ' branch is made even if an earlier call set a message. Visual Basic compares Nothing as
        ' equal to "", so only non-empty text stops the run here.
        If errorMessage > "" Then
            Return
        End If

        ' FuncID comes from the same panel entry that was the first setting passed to the efficacy
        ' qnz call, so any FuncID or FuncParm already in the field is replaced here. FuncParm
        ' starts at ConstantKeyValue(5). Only FuncID 0 and FuncID ConstantHashValue(8) read a
        ' parameter from the panel, each from its own entry.
        looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.FuncID = CInt(panel(ConstantTable2.ConstantHashValue(1656)).ValueArray(ConstantTable2.ConstantHashValue(0)))
        looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.FuncParm = ConstantTable2.ConstantKeyValue(5)
        Select Case looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.FuncID
            Case 0
                looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.FuncParm = NumericHelpers.GetNumberNormalized(panel(ConstantTable2.ConstantHashValue(1658)).ValueArray(ConstantTable2.ConstantHashValue(0)))
            Case ConstantTable2.ConstantHashValue(8)
                looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.FuncParm = NumericHelpers.GetNumberNormalized(panel(ConstantTable2.ConstantHashValue(1660)).ValueArray(ConstantTable2.ConstantHashValue(0)))
        End Select
        ' Builds the display name. For FuncID 0 and 6 the name places FuncParm between two fixed
        ' strings through Double.ToString, which uses the current culture, so 2.5 may print as 2,5
        ' under some cultures. FuncID 7, and any ID not listed, leaves Name unchanged.
        Select Case looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.FuncID
            Case 3
                looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.Name = StringTable.GetString(809171)
            Case 4
                looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.Name = StringTable.GetString(833722)
            Case 5
                looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.Name = StringTable.GetString(833829)
            Case 6
                looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.Name = StringTable.GetString(834277) & looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.FuncParm.ToString() & StringTable.GetString(826872)
            Case 0
                looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.Name = StringTable.GetString(826878) & looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.FuncParm.ToString() & StringTable.GetString(826872)
            Case 1
                looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.Name = StringTable.GetString(826932)
            Case 2
                looks(ConstantTable2.ConstantHashValue(0)).BoundaryEfficacySpending.Name = StringTable.GetString(826957)
            Case 7
        End Select
        ' CInt uses banker's rounding, so a normalised value of 2.5 gives InitialK 2 and 3.5 gives
        ' 4.
        looks(ConstantTable2.ConstantHashValue(0)).InitialK = CInt(NumericHelpers.GetNumberNormalized(panel(ConstantTable2.ConstantHashValue(1989)).ValueArray(ConstantTable2.ConstantHashValue(0))))

        ' testAlpha and testBeta go into the working fields and into their Hold copies. The Copy
        ' helpers divide the working copies on the clones, and the restore loops in branches 2 to
        ' 8 put back the Hold values.
        testAlpha = alpha
        testBeta = NumericHelpers.GetNumberNormalized(panel(ConstantTable2.ConstantHashValue(1675)).ValueArray(ConstantTable2.ConstantHashValue(0)))
        looks(ConstantTable2.ConstantHashValue(0)).TestAlpha = testAlpha
        looks(ConstantTable2.ConstantHashValue(0)).TestAlphaHold = testAlpha
        looks(ConstantTable2.ConstantHashValue(0)).TestBeta = testBeta
        looks(ConstantTable2.ConstantHashValue(0)).TestBetaHold = testBeta
        ' Each per-stage array has upper bound numberOfStages + ConstantHashValue(1) - 1. The slot
        ' at ConstantHashValue(0) holds the overall value, and the stage loops write the slots
        ' from ConstantHashValue(1) onward.
        looks(ConstantTable2.ConstantHashValue(0)).Sig1K = New Double(numberOfStages + ConstantTable2.ConstantHashValue(1) - 1) {}
        looks(ConstantTable2.ConstantHashValue(0)).Sig2K = New Double(numberOfStages + ConstantTable2.ConstantHashValue(1) - 1) {}
        looks(ConstantTable2.ConstantHashValue(0)).Sig1Stg = New Double(numberOfStages + ConstantTable2.ConstantHashValue(1) - 1) {}
        looks(ConstantTable2.ConstantHashValue(0)).Sig2Stg = New Double(numberOfStages + ConstantTable2.ConstantHashValue(1) - 1) {}
        looks(ConstantTable2.ConstantHashValue(0)).Sig1KIn = New String(numberOfStages + ConstantTable2.ConstantHashValue(1) - 1) {}
        looks(ConstantTable2.ConstantHashValue(0)).Sig2KIn = New String(numberOfStages + ConstantTable2.ConstantHashValue(1) - 1) {}
        looks(ConstantTable2.ConstantHashValue(0)).Sig1StgIn = New String(numberOfStages + ConstantTable2.ConstantHashValue(1) - 1) {}
        looks(ConstantTable2.ConstantHashValue(0)).Sig2StgIn = New String(numberOfStages + ConstantTable2.ConstantHashValue(1) - 1) {}
        looks(ConstantTable2.ConstantHashValue(0)).Sample1Size = New Double(numberOfStages + ConstantTable2.ConstantHashValue(1) - 1) {}
        looks(ConstantTable2.ConstantHashValue(0)).Sample2Size = New Double(numberOfStages + ConstantTable2.ConstantHashValue(1) - 1) {}
        looks(ConstantTable2.ConstantHashValue(0)).N1In = New Double(numberOfStages + ConstantTable2.ConstantHashValue(1) - 1) {}
        looks(ConstantTable2.ConstantHashValue(0)).N2In = New Double(numberOfStages + ConstantTable2.ConstantHashValue(1) - 1) {}
        ' The full group sizes go into the overall slot and into the final-stage slot.
        ' ComputeStageInformation later rewrites every stage slot, the last one included, as the
        ' full size times that stage's information fraction.
        looks(ConstantTable2.ConstantHashValue(0)).Sample1Size(ConstantTable2.ConstantHashValue(0)) = n1
        looks(ConstantTable2.ConstantHashValue(0)).Sample2Size(ConstantTable2.ConstantHashValue(0)) = n2
        looks(ConstantTable2.ConstantHashValue(0)).Sample1Size(numberOfStages) = looks(ConstantTable2.ConstantHashValue(0)).Sample1Size(ConstantTable2.ConstantHashValue(0))
        looks(ConstantTable2.ConstantHashValue(0)).Sample2Size(numberOfStages) = looks(ConstantTable2.ConstantHashValue(0)).Sample2Size(ConstantTable2.ConstantHashValue(0))
        ' Sigma1 and Sigma2 are written straight after this allocation. WriteSummaryReport later
        ' reads Sigma1 at ConstantHashValue(0) for its sigma line.
        meanInfo.AllocateArrays()
        looks(ConstantTable2.ConstantHashValue(0)).Sig1K(ConstantTable2.ConstantHashValue(0)) = sigma1
        looks(ConstantTable2.ConstantHashValue(0)).Sig2K(ConstantTable2.ConstantHashValue(0)) = sigma2
        meanInfo.Sigma1(ConstantTable2.ConstantHashValue(0)) = sigma1
        meanInfo.Sigma2(ConstantTable2.ConstantHashValue(0)) = sigma2
        ' InfoPropsAct starts as a new zero-filled array. If infoSource matches neither option
        ' below, every fraction stays 0, and ComputeStageInformation then yields zero stage sizes
        ' and zero stage information.
        looks(ConstantTable2.ConstantHashValue(0)).InfoVal = New Double(numberOfStages + ConstantTable2.ConstantHashValue(1) - 1) {}
        looks(ConstantTable2.ConstantHashValue(0)).InfoPropsAct = New Double(numberOfStages + ConstantTable2.ConstantHashValue(1) - 1) {}
        ' infoSource is an Object holding the raw panel value, so the two tests below are
        ' late-bound Visual Basic comparisons against integer constants.
        infoSource = panel(ConstantTable2.ConstantHashValue(1639)).ValueArray(ConstantTable2.ConstantHashValue(0))

        ' Equal spacing: stage s gets s / numberOfStages. Visual Basic's / always divides in
        ' floating point, so with 4 stages stage 3 gets 0.75 rather than 0. The final stage slot
        ' is assigned ConstantKeyValue(0) separately, after the loop.
        If infoSource = ConstantTable2.ConstantHashValue(0) Then
            For stage = ConstantTable2.ConstantHashValue(1) To numberOfStages - ConstantTable2.ConstantHashValue(1)
                looks(ConstantTable2.ConstantHashValue(0)).InfoPropsAct(stage) = stage / numberOfStages
            Next
            looks(ConstantTable2.ConstantHashValue(0)).InfoPropsAct(numberOfStages) = ConstantTable2.ConstantKeyValue(0)
        ElseIf infoSource = ConstantTable2.ConstantHashValue(1) Then
            normalizeStatus = ConstantTable2.ConstantHashValue(0)
            ' NormalizeValues receives the stage count, the trimmed text from panel entry
            ' ConstantHashValue(1641) and the InfoPropsAct array, and reports through
            ' normalizeStatus. Three status values map to three error texts, and each stops the
            ' run before any boundary work begins.
            BoundaryCalculator.NormalizeValues(numberOfStages, Trim(CStr(panel(ConstantTable2.ConstantHashValue(1641)).ValueArray(ConstantTable2.ConstantHashValue(0)))), looks(ConstantTable2.ConstantHashValue(0)).InfoPropsAct, normalizeStatus)
            If normalizeStatus = ConstantTable2.ConstantHashValue(1) Then
                errorMessage = StringTable.GetString(827070)
                Return
            End If
            If normalizeStatus = ConstantTable2.ConstantHashValue(2) Then
                errorMessage = StringTable.GetString(827011)
                Return
            End If
            ' Any status other than the three checked here is treated as success, and the
            ' fractions left in InfoPropsAct are used as they are.
            If normalizeStatus = ConstantTable2.ConstantHashValue(12) Then
                errorMessage = StringTable.GetString(845405)
                Return
            End If
        End If

        ' numStages is copied from the template so the caller and the boundary branches work with
        ' the same count.
        numStages = looks(ConstantTable2.ConstantHashValue(0)).NumStages
        ' Must run before ComputeStageInformation, which reads Sig1K at every stage slot.
        FillStageSigmas(looks(ConstantTable2.ConstantHashValue(0)))
        ' lookStart and lookCount are both set to ConstantHashValue(0), and nothing below changes
        ' lookCount. Each For lookIndex loop up to lookCount therefore runs once, for the template
        ' look only. The stage looks are cloned and copied back in the branches, but their
        ' spending fields are not remapped.
        lookStart = ConstantTable2.ConstantHashValue(0)
        lookCount = lookStart
        ' Runs on the template before the stage looks are filled. CopyLookSettings copies only the
        ' design, counts, hypothesis, levels and spending functions, so the stage looks receive
        ' none of the sample sizes or information arrays computed here.
        ComputeStageInformation(looks(ConstantTable2.ConstantHashValue(0)), meanInfo.tType)
        ' Copies the template's settings into looks ConstantHashValue(1) through NumStages. The
        ' slot after the last stage is not touched by this loop.
        For stage = ConstantTable2.ConstantHashValue(1) To looks(ConstantTable2.ConstantHashValue(0)).NumStages
            CopyLookSettings(looks(ConstantTable2.ConstantHashValue(0)), looks(stage))
        Next
        ' Creates NominalLevel and LowBoundZ for all four spending functions of the template look,
        ' sized to NumStages. The branches below then write them stage by stage.
        For lookIndex = ConstantTable2.ConstantHashValue(0) To lookCount
            looks(lookIndex).BoundaryEfficacySpending.NominalLevel = New Double(looks(lookIndex).NumStages + ConstantTable2.ConstantHashValue(1) - 1) {}
            looks(lookIndex).BoundaryEfficacySpending.LowBoundZ = New Double(looks(lookIndex).NumStages + ConstantTable2.ConstantHashValue(1) - 1) {}
            looks(lookIndex).BoundaryHarmSpending.NominalLevel = New Double(looks(lookIndex).NumStages + ConstantTable2.ConstantHashValue(1) - 1) {}
            looks(lookIndex).BoundaryHarmSpending.LowBoundZ = New Double(looks(lookIndex).NumStages + ConstantTable2.ConstantHashValue(1) - 1) {}
            looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel = New Double(looks(lookIndex).NumStages + ConstantTable2.ConstantHashValue(1) - 1) {}
            looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ = New Double(looks(lookIndex).NumStages + ConstantTable2.ConstantHashValue(1) - 1) {}
            looks(lookIndex).BoundaryFutilityHarmSpending.NominalLevel = New Double(looks(lookIndex).NumStages + ConstantTable2.ConstantHashValue(1) - 1) {}
            looks(lookIndex).BoundaryFutilityHarmSpending.LowBoundZ = New Double(looks(lookIndex).NumStages + ConstantTable2.ConstantHashValue(1) - 1) {}
        Next

        ' Branches 0 and 1 clone all looks, build bounds on the clones, and clone the results back
        ' before remapping. Branches 2 to 8 clone with the per-boundary Copy helpers and run the
        ' builders on each set. They then replace looks with the efficacy clones, restore the Hold
        ' fields, and copy per-stage bounds, spent amounts and nominal levels from the clones into
        ' the template's spending functions.
        Select Case looks(ConstantTable2.ConstantHashValue(0)).GSDesign - ConstantTable2.ConstantHashValue(1)
            Case 0
                ' boundaryLooks is a separate clone set, so BuildStageBoundaries works on copies.
                ' Cloning back afterwards brings its results into looks, including the Del entries
                ' read just below.
                Dim boundaryLooks As BoundaryCalculator.LookType() = New BoundaryCalculator.LookType(numStages + ConstantTable2.ConstantHashValue(1) + ConstantTable2.ConstantHashValue(1) - 1) {}
                CopyLooks(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(0), looks, boundaryLooks)
                BoundaryCalculator.BuildStageBoundaries(boundaryLooks, panelForm)
                CopyLooks(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(0), boundaryLooks, looks)
                ' Branch 0 maps stages from ConstantHashValue(1) only. Branch 1 starts at
                ' ConstantHashValue(0), so it also writes the overall slot.
                For lookIndex = ConstantTable2.ConstantHashValue(0) To lookCount
                    For stage = ConstantTable2.ConstantHashValue(1) To looks(lookIndex).NumStages
                        looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage) = looks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage)
                        looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage) = looks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundUp(stage)
                        looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = looks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).AlphaNom(stage)
                    Next
                Next
            Case 1
                Dim boundaryLooks As BoundaryCalculator.LookType() = New BoundaryCalculator.LookType(numStages + ConstantTable2.ConstantHashValue(1) + ConstantTable2.ConstantHashValue(1) - 1) {}
                CopyLooks(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(0), looks, boundaryLooks)
                BoundaryCalculator.BuildStageBoundaries(boundaryLooks, panelForm)
                CopyLooks(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(0), boundaryLooks, looks)
                For lookIndex = ConstantTable2.ConstantHashValue(0) To lookCount
                    For stage = ConstantTable2.ConstantHashValue(0) To looks(lookIndex).NumStages
                        ' Branch 1 writes the same clone lower bound into both the efficacy and
                        ' the harm LowBoundZ.
                        looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage) = looks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage)
                        looks(lookIndex).BoundaryHarmSpending.LowBoundZ(stage) = looks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage)
                        looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage) = looks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundUp(stage)
                        ' The nominal level stored is AlphaNom divided by ConstantKeyValue(8).
                        ' ComputeTotalSpentCumulativeAt is then given the efficacy function as
                        ' both source and target for the stage.
                        looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = looks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).AlphaNom(stage) / ConstantTable2.ConstantKeyValue(8)
                        BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, looks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                    Next
                Next
            Case 2
                Dim efficacyLooks As BoundaryCalculator.LookType() = New BoundaryCalculator.LookType(numStages + ConstantTable2.ConstantHashValue(1) + ConstantTable2.ConstantHashValue(1) - 1) {}
                Dim harmLooks As BoundaryCalculator.LookType() = New BoundaryCalculator.LookType(numStages + ConstantTable2.ConstantHashValue(1) + ConstantTable2.ConstantHashValue(1) - 1) {}
                ' Both clone sets get TestAlpha divided by ConstantKeyValue(8) and AlternativeHypo
                ' ConstantHashValue(2). The harm clones also carry the harm spending function in
                ' their BoundaryEfficacySpending field, which is where the harm results are read
                ' back from below.
                CopyEfficacyLooks(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(8), looks, efficacyLooks)
                CopyHarmLooks(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(8), looks, harmLooks)
                BoundaryCalculator.BuildStageBoundaries(efficacyLooks, panelForm)
                BoundaryCalculator.BuildStageBoundaries(harmLooks, panelForm)
                ' Replaces every look with its efficacy clone, then restores the user's
                ' alternative and levels from the Hold fields, because the clones carry the split
                ' alpha. Sides is set to the one-sided constant.
                For copyIndex = ConstantTable2.ConstantHashValue(0) To numStages + ConstantTable2.ConstantHashValue(1)
                    looks(copyIndex) = CType(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    looks(copyIndex).Sides = ConstantTable2.ConstantKeyValue(0)
                Next
                For lookIndex = ConstantTable2.ConstantHashValue(0) To lookCount
                    For stage = ConstantTable2.ConstantHashValue(1) To looks(lookIndex).NumStages
                        ' TestDirection is read from the efficacy clone that now sits in looks.
                        ' The cases are the literal 0 and ConstantHashValue(1). Any other value
                        ' skips the bound and spent copies, but the nominal levels after the
                        ' Select are still written.
                        Select Case looks(lookIndex).BoundaryEfficacySpending.TestDirection
                            Case 0
                                ' With boundSign 0 the efficacy lower bound is the negated clone
                                ' upper bound, so 2.5 is stored as -2.5. Any other boundSign
                                ' stores 2.5.
                                If boundSign = 0 Then
                                    looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage) = -efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundUp(stage)
                                Else
                                    looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage) = efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundUp(stage)
                                End If
                                ' The harm upper bound is taken as is from the harm clones. The
                                ' two Copy calls must run before SumSpending, which takes harm and
                                ' efficacy as inputs and has the efficacy function as its last
                                ' argument.
                                looks(lookIndex).BoundaryHarmSpending.HighBoundZ(stage) = harmLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundUp(stage)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, harmLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryHarmSpending)
                                BoundaryCalculator.SumSpending(stage, looks(lookIndex).BoundaryHarmSpending, looks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                            ' Mirrors direction 0: the efficacy bound becomes an upper bound taken
                            ' unchanged, the harm bound becomes the lower bound under the same
                            ' boundSign rule, and the low and high spent copies swap between the
                            ' two functions.
                            Case ConstantTable2.ConstantHashValue(1)
                                looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage) = efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundUp(stage)
                                If boundSign = 0 Then
                                    looks(lookIndex).BoundaryHarmSpending.LowBoundZ(stage) = -harmLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundUp(stage)
                                Else
                                    looks(lookIndex).BoundaryHarmSpending.LowBoundZ(stage) = harmLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundUp(stage)
                                End If
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, harmLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryHarmSpending)
                                BoundaryCalculator.SumSpending(stage, looks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryHarmSpending, looks(lookIndex).BoundaryEfficacySpending)
                        End Select
                        ' Both nominal levels come from AlphaNom of their own clone set, whichever
                        ' direction applies.
                        looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).AlphaNom(stage)
                        looks(lookIndex).BoundaryHarmSpending.NominalLevel(stage) = harmLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).AlphaNom(stage)
                    Next
                Next
            Case 3
                Dim efficacyLooks As BoundaryCalculator.LookType() = New BoundaryCalculator.LookType(numStages + ConstantTable2.ConstantHashValue(1) + ConstantTable2.ConstantHashValue(1) - 1) {}
                Dim futilityLooks As BoundaryCalculator.LookType() = New BoundaryCalculator.LookType(numStages + ConstantTable2.ConstantHashValue(1) + ConstantTable2.ConstantHashValue(1) - 1) {}
                ' Branch 3 passes ConstantKeyValue(0) as divisor. The futility clones take
                ' TestBeta divided by it as their TestAlpha, and carry the futility-efficacy
                ' function in BoundaryEfficacySpending.
                CopyEfficacyLooks(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(0), looks, efficacyLooks)
                CopyFutilityEfficacyLooks(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(0), looks, futilityLooks)
                ' addCounts goes back to the caller through ByRef. It is zero-filled here before
                ' ComputeSpendingTables receives it. Branches 4, 5, 7 and 8 raise entries of it
                ' while resolving overlapping bounds.
                addCounts = New Integer(looks(ConstantTable2.ConstantHashValue(0)).NumStages + ConstantTable2.ConstantHashValue(1) - 1) {}
                For stage2 = ConstantTable2.ConstantHashValue(0) To looks(ConstantTable2.ConstantHashValue(0)).NumStages
                    addCounts(stage2) = ConstantTable2.ConstantHashValue(0)
                Next
                ' One ComputeSpendingTables call receives both clone sets and the shared
                ' addCounts, with ConstantHashValue(1) as its first argument.
                BoundaryCalculator.ComputeSpendingTables(ConstantTable2.ConstantHashValue(1), efficacyLooks, futilityLooks, addCounts, panelForm)
                For copyIndex = ConstantTable2.ConstantHashValue(0) To numStages + ConstantTable2.ConstantHashValue(1)
                    looks(copyIndex) = CType(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    looks(copyIndex).Sides = ConstantTable2.ConstantKeyValue(0)
                Next
                For lookIndex = ConstantTable2.ConstantHashValue(0) To lookCount
                    For stage = ConstantTable2.ConstantHashValue(1) To looks(lookIndex).NumStages
                        Select Case looks(lookIndex).BoundaryEfficacySpending.TestDirection
                            Case 0
                                ' Both bounds come from the efficacy clones' Del. The negated
                                ' upper bound becomes the efficacy lower bound, and the negated
                                ' lower bound becomes the futility upper bound, so clone bounds
                                ' 2.2 and 0.4 are stored as -2.2 and -0.4. The futility spent
                                ' amounts come from the futility clones.
                                looks(lookIndex).BoundaryEfficacySpending.LowBoundZ(stage) = -efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundUp(stage)
                                looks(lookIndex).BoundaryFutilityEfficacySpending.HighBoundZ(stage) = -efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                                ' These nominal levels are computed from the stored bounds, not
                                ' read from AlphaNom. Direction 0 uses StandardNormalCdf of the
                                ' bound; the other direction uses ConstantKeyValue(0) minus it.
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
            Case 4
                Dim efficacyLooks As BoundaryCalculator.LookType() = New BoundaryCalculator.LookType(numStages + ConstantTable2.ConstantHashValue(1) + ConstantTable2.ConstantHashValue(1) - 1) {}
                Dim futilityLooks As BoundaryCalculator.LookType() = New BoundaryCalculator.LookType(numStages + ConstantTable2.ConstantHashValue(1) + ConstantTable2.ConstantHashValue(1) - 1) {}
                ' Branch 4 divides both TestAlpha on the efficacy clones and TestBeta on the
                ' futility clones by ConstantKeyValue(8).
                CopyEfficacyLooks(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(8), looks, efficacyLooks)
                CopyFutilityEfficacyLooks(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(8), looks, futilityLooks)
                addCounts = New Integer(looks(ConstantTable2.ConstantHashValue(0)).NumStages + ConstantTable2.ConstantHashValue(1) - 1) {}
                For stage2 = ConstantTable2.ConstantHashValue(0) To looks(ConstantTable2.ConstantHashValue(0)).NumStages
                    addCounts(stage2) = ConstantTable2.ConstantHashValue(0)
                Next
                ' KeepOverlapped is read from the futility clone of the template. When it is 0,
                ' the tables are rebuilt with growing addCounts while early-stage lower bounds
                ' stay below ConstantKeyValue(5); any other value builds them once.
                If futilityLooks(ConstantTable2.ConstantHashValue(0)).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    BoundaryCalculator.ComputeSpendingTables(ConstantTable2.ConstantHashValue(1), efficacyLooks, futilityLooks, addCounts, panelForm)
                    For lookIndex = ConstantTable2.ConstantHashValue(0) To lookCount
                        ' Scans stages from ConstantHashValue(1) up to NumStages -
                        ' ConstantHashValue(1). Each stage whose efficacy lower bound is still
                        ' below ConstantKeyValue(5) raises this look's addCounts entry by
                        ' ConstantHashValue(1) and rebuilds the tables. The scan stops at the
                        ' first stage that fails, and each test sees the bounds from the latest
                        ' rebuild.
                        For stage2 = ConstantTable2.ConstantHashValue(1) To looks(ConstantTable2.ConstantHashValue(0)).NumStages - ConstantTable2.ConstantHashValue(1)
                            If Not (efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage2) < ConstantTable2.ConstantKeyValue(5)) Then
                                Exit For
                            End If
                            addCounts(lookIndex) += ConstantTable2.ConstantHashValue(1)
                            BoundaryCalculator.ComputeSpendingTables(ConstantTable2.ConstantHashValue(1), efficacyLooks, futilityLooks, addCounts, panelForm)
                        Next
                    Next
                Else
                    BoundaryCalculator.ComputeSpendingTables(ConstantTable2.ConstantHashValue(1), efficacyLooks, futilityLooks, addCounts, panelForm)
                End If
                ' Unlike branches 2, 3, 5, 6 and 8, branch 4 restores Sides as
                ' ConstantKeyValue(8), as branch 7 also does.
                For copyIndex = ConstantTable2.ConstantHashValue(0) To numStages + ConstantTable2.ConstantHashValue(1)
                    looks(copyIndex) = CType(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    looks(copyIndex).Sides = ConstantTable2.ConstantKeyValue(8)
                Next
                For lookIndex = ConstantTable2.ConstantHashValue(0) To lookCount
                    For stage = ConstantTable2.ConstantHashValue(1) To looks(lookIndex).NumStages
                        ' Harm and futility-harm bounds are the negated efficacy and futility
                        ' bounds from the same efficacy clones. An efficacy upper bound of 2.4 and
                        ' a lower bound of 0.3 therefore give a harm lower bound of -2.4 and a
                        ' futility-harm upper bound of -0.3. Spent totals are computed only for
                        ' the efficacy and futility-efficacy functions.
                        looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage) = efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundUp(stage)
                        looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ(stage) = efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage)
                        looks(lookIndex).BoundaryHarmSpending.LowBoundZ(stage) = -efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundUp(stage)
                        looks(lookIndex).BoundaryFutilityHarmSpending.HighBoundZ(stage) = -efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage)
                        BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                        BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                        looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).AlphaNom(stage)
                        ' The efficacy nominal level comes from AlphaNom. The futility level is
                        ' ConstantKeyValue(0) minus StandardNormalCdf of the clone's lower bound.
                        looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage))
                    Next
                Next
            Case 5
                Dim efficacyLooks As BoundaryCalculator.LookType() = New BoundaryCalculator.LookType(numStages + ConstantTable2.ConstantHashValue(1) + ConstantTable2.ConstantHashValue(1) - 1) {}
                Dim futilityLooks As BoundaryCalculator.LookType() = New BoundaryCalculator.LookType(numStages + ConstantTable2.ConstantHashValue(1) + ConstantTable2.ConstantHashValue(1) - 1) {}
                Dim harmLooks As BoundaryCalculator.LookType() = New BoundaryCalculator.LookType(numStages + ConstantTable2.ConstantHashValue(1) + ConstantTable2.ConstantHashValue(1) - 1) {}
                Dim futilityHarmLooks As BoundaryCalculator.LookType() = New BoundaryCalculator.LookType(numStages + ConstantTable2.ConstantHashValue(1) + ConstantTable2.ConstantHashValue(1) - 1) {}
                ' Branch 5 builds four clone sets, all with divisor ConstantKeyValue(8). The harm
                ' and futility-harm clones carry their own spending function in
                ' BoundaryEfficacySpending, as the futility-efficacy clones do.
                CopyEfficacyLooks(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(8), looks, efficacyLooks)
                CopyFutilityEfficacyLooks(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(8), looks, futilityLooks)
                CopyHarmLooks(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(8), looks, harmLooks)
                CopyFutilityHarmLooks(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(8), looks, futilityHarmLooks)
                addCounts = New Integer(looks(ConstantTable2.ConstantHashValue(0)).NumStages + ConstantTable2.ConstantHashValue(1) - 1) {}
                For stage2 = ConstantTable2.ConstantHashValue(0) To looks(ConstantTable2.ConstantHashValue(0)).NumStages
                    addCounts(stage2) = ConstantTable2.ConstantHashValue(0)
                Next
                ' Both ComputeSpendingTables calls share one addCounts array. The efficacy pair
                ' uses first argument ConstantHashValue(1) and the harm pair ConstantHashValue(2),
                ' and every rebuild below repeats both calls in that order.
                If futilityLooks(ConstantTable2.ConstantHashValue(0)).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    BoundaryCalculator.ComputeSpendingTables(ConstantTable2.ConstantHashValue(1), efficacyLooks, futilityLooks, addCounts, panelForm)
                    BoundaryCalculator.ComputeSpendingTables(ConstantTable2.ConstantHashValue(2), harmLooks, futilityHarmLooks, addCounts, panelForm)
                    For lookIndex = ConstantTable2.ConstantHashValue(0) To lookCount
                        For stage2 = ConstantTable2.ConstantHashValue(1) To looks(ConstantTable2.ConstantHashValue(0)).NumStages - ConstantTable2.ConstantHashValue(1)
                            ' A stage keeps the scan going only if both lower bounds are finite
                            ' (their absolute values differ from boundInfinity) and they still
                            ' overlap in the sense the direction defines. And, not AndAlso, is
                            ' used, so all three tests are evaluated. A direction other than the
                            ' two listed neither exits nor rebuilds, so the scan simply moves on.
                            Select Case looks(lookIndex).BoundaryEfficacySpending.TestDirection
                                Case 0
                                    ' For direction 0 the test is -efficacyLow > harmLow. An
                                    ' efficacy lower bound of -1.0 and a harm lower bound of 0.5
                                    ' give 1.0 > 0.5, so the entry grows and both tables are
                                    ' rebuilt.
                                    If Not (Math.Abs(efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage2)) <> boundInfinity And Math.Abs(harmLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage2)) <> boundInfinity And -efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage2) > harmLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage2)) Then
                                        Exit For
                                    End If
                                    addCounts(lookIndex) += ConstantTable2.ConstantHashValue(1)
                                    BoundaryCalculator.ComputeSpendingTables(ConstantTable2.ConstantHashValue(1), efficacyLooks, futilityLooks, addCounts, panelForm)
                                    BoundaryCalculator.ComputeSpendingTables(ConstantTable2.ConstantHashValue(2), harmLooks, futilityHarmLooks, addCounts, panelForm)
                                Case ConstantTable2.ConstantHashValue(1)
                                    ' For the other direction the test is efficacyLow < -harmLow.
                                    ' Bounds -1.0 and 0.5 give -1.0 < -0.5, which is true, while
                                    ' 0.2 and 0.6 give 0.2 < -0.6, which is false and ends the
                                    ' scan.
                                    If Not (Math.Abs(efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage2)) <> boundInfinity And Math.Abs(harmLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage2)) <> boundInfinity And efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage2) < -harmLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage2)) Then
                                        Exit For
                                    End If
                                    addCounts(lookIndex) += ConstantTable2.ConstantHashValue(1)
                                    BoundaryCalculator.ComputeSpendingTables(ConstantTable2.ConstantHashValue(1), efficacyLooks, futilityLooks, addCounts, panelForm)
                                    BoundaryCalculator.ComputeSpendingTables(ConstantTable2.ConstantHashValue(2), harmLooks, futilityHarmLooks, addCounts, panelForm)
                            End Select
                        Next
                    Next
                Else
                    BoundaryCalculator.ComputeSpendingTables(ConstantTable2.ConstantHashValue(1), efficacyLooks, futilityLooks, addCounts, panelForm)
                    BoundaryCalculator.ComputeSpendingTables(ConstantTable2.ConstantHashValue(2), harmLooks, futilityHarmLooks, addCounts, panelForm)
                End If
                ' After this loop, looks holds efficacy clones with the user's alternative and
                ' levels restored, and Sides set to ConstantKeyValue(0).
                For copyIndex = ConstantTable2.ConstantHashValue(0) To numStages + ConstantTable2.ConstantHashValue(1)
                    looks(copyIndex) = CType(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    looks(copyIndex).Sides = ConstantTable2.ConstantKeyValue(0)
                Next
                For lookIndex = ConstantTable2.ConstantHashValue(0) To lookCount
                    For stage = ConstantTable2.ConstantHashValue(1) To looks(lookIndex).NumStages
                        ' For each direction, all four template functions get their bounds, spent
                        ' amounts and nominal levels from their own clone set. The two efficacy
                        ' and futility functions are the last argument of both SumSpending calls.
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
                                ' Both SumSpending calls come after all four Copy calls, because
                                ' the harm and futility-harm amounts they read are copied in just
                                ' before.
                                BoundaryCalculator.SumSpending(stage, looks(lookIndex).BoundaryHarmSpending, looks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.SumSpending(stage, looks(lookIndex).BoundaryFutilityEfficacySpending, looks(lookIndex).BoundaryFutilityHarmSpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                                ' Lower-bound boundaries take StandardNormalCdf of their bound as
                                ' nominal level, and upper-bound boundaries take
                                ' ConstantKeyValue(0) minus it. Direction ConstantHashValue(1)
                                ' swaps which boundaries are upper and which are lower.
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
            Case 6
                ' Branch 6 repeats branch 3 step for step, but calls ComputeLookBoundaries instead
                ' of ComputeSpendingTables.
                Dim efficacyLooks As BoundaryCalculator.LookType() = New BoundaryCalculator.LookType(numStages + ConstantTable2.ConstantHashValue(1) + ConstantTable2.ConstantHashValue(1) - 1) {}
                Dim futilityLooks As BoundaryCalculator.LookType() = New BoundaryCalculator.LookType(numStages + ConstantTable2.ConstantHashValue(1) + ConstantTable2.ConstantHashValue(1) - 1) {}
                CopyEfficacyLooks(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(0), looks, efficacyLooks)
                CopyFutilityEfficacyLooks(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(0), looks, futilityLooks)
                addCounts = New Integer(looks(ConstantTable2.ConstantHashValue(0)).NumStages + ConstantTable2.ConstantHashValue(1) - 1) {}
                For stage2 = ConstantTable2.ConstantHashValue(0) To looks(ConstantTable2.ConstantHashValue(0)).NumStages
                    addCounts(stage2) = ConstantTable2.ConstantHashValue(0)
                Next
                BoundaryCalculator.ComputeLookBoundaries(ConstantTable2.ConstantHashValue(1), efficacyLooks, futilityLooks, addCounts, panelForm)
                For copyIndex = ConstantTable2.ConstantHashValue(0) To numStages + ConstantTable2.ConstantHashValue(1)
                    looks(copyIndex) = CType(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    looks(copyIndex).Sides = ConstantTable2.ConstantKeyValue(0)
                Next
                For lookIndex = ConstantTable2.ConstantHashValue(0) To lookCount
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
            Case 7
                ' Branch 7 repeats branch 4 with ComputeLookBoundaries. The one other difference
                ' is that its futility nominal level uses the absolute value of the clone's lower
                ' bound.
                Dim efficacyLooks As BoundaryCalculator.LookType() = New BoundaryCalculator.LookType(numStages + ConstantTable2.ConstantHashValue(1) + ConstantTable2.ConstantHashValue(1) - 1) {}
                Dim futilityLooks As BoundaryCalculator.LookType() = New BoundaryCalculator.LookType(numStages + ConstantTable2.ConstantHashValue(1) + ConstantTable2.ConstantHashValue(1) - 1) {}
                CopyEfficacyLooks(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(8), looks, efficacyLooks)
                CopyFutilityEfficacyLooks(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(8), looks, futilityLooks)
                addCounts = New Integer(looks(ConstantTable2.ConstantHashValue(0)).NumStages + ConstantTable2.ConstantHashValue(1) - 1) {}
                For stage2 = ConstantTable2.ConstantHashValue(0) To looks(ConstantTable2.ConstantHashValue(0)).NumStages
                    addCounts(stage2) = ConstantTable2.ConstantHashValue(0)
                Next
                If futilityLooks(ConstantTable2.ConstantHashValue(0)).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    BoundaryCalculator.ComputeLookBoundaries(ConstantTable2.ConstantHashValue(1), efficacyLooks, futilityLooks, addCounts, panelForm)
                    For lookIndex = ConstantTable2.ConstantHashValue(0) To lookCount
                        ' Same scan as in branch 4. Each stage whose efficacy lower bound stays
                        ' below ConstantKeyValue(5) raises this look's addCounts entry and reruns
                        ' ComputeLookBoundaries on both clone sets.
                        For stage2 = ConstantTable2.ConstantHashValue(1) To looks(ConstantTable2.ConstantHashValue(0)).NumStages - ConstantTable2.ConstantHashValue(1)
                            If Not (efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage2) < ConstantTable2.ConstantKeyValue(5)) Then
                                Exit For
                            End If
                            addCounts(lookIndex) += ConstantTable2.ConstantHashValue(1)
                            BoundaryCalculator.ComputeLookBoundaries(ConstantTable2.ConstantHashValue(1), efficacyLooks, futilityLooks, addCounts, panelForm)
                        Next
                    Next
                Else
                    BoundaryCalculator.ComputeLookBoundaries(ConstantTable2.ConstantHashValue(1), efficacyLooks, futilityLooks, addCounts, panelForm)
                End If
                For copyIndex = ConstantTable2.ConstantHashValue(0) To numStages + ConstantTable2.ConstantHashValue(1)
                    looks(copyIndex) = CType(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    looks(copyIndex).Sides = ConstantTable2.ConstantKeyValue(8)
                Next
                For lookIndex = ConstantTable2.ConstantHashValue(0) To lookCount
                    For stage = ConstantTable2.ConstantHashValue(1) To looks(lookIndex).NumStages
                        looks(lookIndex).BoundaryEfficacySpending.HighBoundZ(stage) = efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundUp(stage)
                        looks(lookIndex).BoundaryFutilityEfficacySpending.LowBoundZ(stage) = efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage)
                        looks(lookIndex).BoundaryHarmSpending.LowBoundZ(stage) = -efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundUp(stage)
                        looks(lookIndex).BoundaryFutilityHarmSpending.HighBoundZ(stage) = -efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage)
                        BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, efficacyLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryEfficacySpending)
                        BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, futilityLooks(lookIndex).BoundaryEfficacySpending, looks(lookIndex).BoundaryFutilityEfficacySpending)
                        looks(lookIndex).BoundaryEfficacySpending.NominalLevel(stage) = efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).AlphaNom(stage)
                        ' Math.Abs makes the futility level independent of the bound's sign. A
                        ' lower bound of -0.3 and one of 0.3 therefore give the same nominal
                        ' level.
                        looks(lookIndex).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(Math.Abs(efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage)))
                    Next
                Next
            Case 8
                ' Branch 8 repeats branch 5, including the overlap scan and the four-way
                ' remapping, with ComputeLookBoundaries in place of ComputeSpendingTables.
                Dim efficacyLooks As BoundaryCalculator.LookType() = New BoundaryCalculator.LookType(numStages + ConstantTable2.ConstantHashValue(1) + ConstantTable2.ConstantHashValue(1) - 1) {}
                Dim futilityLooks As BoundaryCalculator.LookType() = New BoundaryCalculator.LookType(numStages + ConstantTable2.ConstantHashValue(1) + ConstantTable2.ConstantHashValue(1) - 1) {}
                Dim harmLooks As BoundaryCalculator.LookType() = New BoundaryCalculator.LookType(numStages + ConstantTable2.ConstantHashValue(1) + ConstantTable2.ConstantHashValue(1) - 1) {}
                Dim futilityHarmLooks As BoundaryCalculator.LookType() = New BoundaryCalculator.LookType(numStages + ConstantTable2.ConstantHashValue(1) + ConstantTable2.ConstantHashValue(1) - 1) {}
                CopyEfficacyLooks(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(8), looks, efficacyLooks)
                CopyFutilityEfficacyLooks(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(8), looks, futilityLooks)
                CopyHarmLooks(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(8), looks, harmLooks)
                CopyFutilityHarmLooks(numStages + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(8), looks, futilityHarmLooks)
                addCounts = New Integer(looks(ConstantTable2.ConstantHashValue(0)).NumStages + ConstantTable2.ConstantHashValue(1) - 1) {}
                For stage2 = ConstantTable2.ConstantHashValue(0) To looks(ConstantTable2.ConstantHashValue(0)).NumStages
                    addCounts(stage2) = ConstantTable2.ConstantHashValue(0)
                Next
                If futilityLooks(ConstantTable2.ConstantHashValue(0)).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    ' The two builder calls share addCounts. The efficacy pair is built before the
                    ' harm pair, both here and in every rebuild inside the scan.
                    BoundaryCalculator.ComputeLookBoundaries(ConstantTable2.ConstantHashValue(1), efficacyLooks, futilityLooks, addCounts, panelForm)
                    BoundaryCalculator.ComputeLookBoundaries(ConstantTable2.ConstantHashValue(2), harmLooks, futilityHarmLooks, addCounts, panelForm)
                    For lookIndex = ConstantTable2.ConstantHashValue(0) To lookCount
                        For stage2 = ConstantTable2.ConstantHashValue(1) To looks(ConstantTable2.ConstantHashValue(0)).NumStages - ConstantTable2.ConstantHashValue(1)
                            Select Case looks(lookIndex).BoundaryEfficacySpending.TestDirection
                                Case 0
                                    If Not (Math.Abs(efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage2)) <> boundInfinity And Math.Abs(harmLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage2)) <> boundInfinity And -efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage2) > harmLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage2)) Then
                                        Exit For
                                    End If
                                    addCounts(lookIndex) += ConstantTable2.ConstantHashValue(1)
                                    BoundaryCalculator.ComputeLookBoundaries(ConstantTable2.ConstantHashValue(1), efficacyLooks, futilityLooks, addCounts, panelForm)
                                    BoundaryCalculator.ComputeLookBoundaries(ConstantTable2.ConstantHashValue(2), harmLooks, futilityHarmLooks, addCounts, panelForm)
                                Case ConstantTable2.ConstantHashValue(1)
                                    If Not (Math.Abs(efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage2)) <> boundInfinity And Math.Abs(harmLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage2)) <> boundInfinity And efficacyLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage2) < -harmLooks(lookIndex).Del(ConstantTable2.ConstantHashValue(1)).EffectiveBoundLow(stage2)) Then
                                        Exit For
                                    End If
                                    addCounts(lookIndex) += ConstantTable2.ConstantHashValue(1)
                                    BoundaryCalculator.ComputeLookBoundaries(ConstantTable2.ConstantHashValue(1), efficacyLooks, futilityLooks, addCounts, panelForm)
                                    BoundaryCalculator.ComputeLookBoundaries(ConstantTable2.ConstantHashValue(2), harmLooks, futilityHarmLooks, addCounts, panelForm)
                            End Select
                        Next
                    Next
                Else
                    BoundaryCalculator.ComputeLookBoundaries(ConstantTable2.ConstantHashValue(1), efficacyLooks, futilityLooks, addCounts, panelForm)
                    BoundaryCalculator.ComputeLookBoundaries(ConstantTable2.ConstantHashValue(2), harmLooks, futilityHarmLooks, addCounts, panelForm)
                End If
                For copyIndex = ConstantTable2.ConstantHashValue(0) To numStages + ConstantTable2.ConstantHashValue(1)
                    looks(copyIndex) = CType(efficacyLooks(copyIndex).Clone(), BoundaryCalculator.LookType)
                    looks(copyIndex).AlternativeHypo = looks(copyIndex).AlternativeHypoHold
                    looks(copyIndex).TestAlpha = looks(copyIndex).TestAlphaHold
                    looks(copyIndex).TestBeta = looks(copyIndex).TestBetaHold
                    looks(copyIndex).Sides = ConstantTable2.ConstantKeyValue(0)
                Next
                For lookIndex = ConstantTable2.ConstantHashValue(0) To lookCount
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

        ' rowCounter and lookIndex are reset so that both jcp passes start from the template look
        ' and an empty row count.
        rowCounter = ConstantTable2.ConstantHashValue(0)
        lookIndex = ConstantTable2.ConstantHashValue(0)
        ' The power pass calls jcp with ConstantHashValue(1). It fills powerTable, powerDetail1,
        ' powerDetail2 and the two results, which are copied into powerFirst and powerSecond.
        ' outputSide 0 reports the first as power; any other value reports the second.
        jcp(ConstantTable2.ConstantHashValue(1), lookIndex, numStages, looks, rowCounter, resultUpper, resultLower, powerDetail1, powerDetail2, pointCount, panelForm, meanInfo, outputSide, boundInfinity, boundSign, formatBoundary, formatAlpha, formatSampleSize, formatSigma, powerTable, rulers, heading)
        powerFirst = resultUpper
        powerSecond = resultLower
        If outputSide = 0 Then
            power = powerFirst
        Else
            power = powerSecond
        End If
        ' When searchMode is 0 the method always continues. When it is non-zero, the method
        ' continues only if searchDirection equals ConstantHashValue(1) and power exceeds
        ' targetValue; otherwise it returns before the alpha pass and the reports. A NaN power
        ' fails the comparison and so also returns.
        If searchMode <> 0 AndAlso (searchDirection <> ConstantTable2.ConstantHashValue(1) OrElse Not (power > targetValue)) Then
            Return
        End If

        ' The alpha pass overwrites resultUpper and resultLower, which is why the power results
        ' were copied out first. alphaTable and the alpha details feed the second summary report.
        jcp(ConstantTable2.ConstantHashValue(0), lookIndex, numStages, looks, rowCounter, resultUpper, resultLower, alphaDetail1, alphaDetail2, pointCount, panelForm, meanInfo, outputSide, boundInfinity, boundSign, formatBoundary, formatAlpha, formatSampleSize, formatSigma, alphaTable, rulers, heading)
        alphaFirst = resultUpper
        alphaSecond = resultLower
        If outputSide = 0 Then
            achievedAlpha = alphaFirst
        Else
            achievedAlpha = alphaSecond
        End If
        ' jcf receives the template's NumStagesFinal through lookIndex. lookIndex is reset to
        ' ConstantHashValue(0) before the report sections use it.
        lookIndex = looks(ConstantTable2.ConstantHashValue(0)).NumStagesFinal
        jcf(status, calcPoint, searchMode, targetValue, n1, n2, power, achievedAlpha, lookIndex, meanInfo.tType, rowCounter, looks, testAlpha, boundSign, formatMargin, formatPower, rulers, panel, heading)

        ' The page title is set before any report section runs on heading.
        heading.PageTitleSettings.Title = StringTable.GetString(845811)
        lookIndex = ConstantTable2.ConstantHashValue(0)
        ' The sections below run in a fixed order on the same heading, rowCounter and rowData, so
        ' their order in the output follows the order of these calls.
        If showStageTable <> ConstantTable2.ConstantHashValue(0) Then
            jcg(lookIndex, rowCounter, numStages, looks, rulers, boundInfinity, boundSign, formatPower, formatSampleSize, formatAlpha, formatBoundary, rowData, heading)
        End If
        ' Plot data is prepared when any of three panel flags is non-zero. The tests are joined
        ' with Or, so all three entries are read. plotFlags is allocated only inside this block.
        If panel(ConstantTable2.ConstantHashValue(1740)).ValueArray(ConstantTable2.ConstantHashValue(0)) <> ConstantTable2.ConstantHashValue(0) Or panel(ConstantTable2.ConstantHashValue(1760)).ValueArray(ConstantTable2.ConstantHashValue(0)) <> ConstantTable2.ConstantHashValue(0) Or panel(ConstantTable2.ConstantHashValue(1721)).ValueArray(ConstantTable2.ConstantHashValue(0)) <> ConstantTable2.ConstantHashValue(0) Then
            plotFlags = New Integer(numStages + ConstantTable2.ConstantHashValue(1) - 1) {}
            jcs(lookIndex, design, subjects, looks, boundInfinity, boundSign, panelForm, panel, plotFlags)
        End If
        ' design is a ByRef input. When jcs was skipped above, this test sees whatever NumPlots1
        ' the caller passed in.
        If design.NumPlots1 > ConstantTable2.ConstantHashValue(0) Then
            ' Two ruler layouts are set, in slots ConstantHashValue(1) and ConstantHashValue(2).
            ' They go with design.WmfName1 to InsertSectionPlots, which also receives plotIndex,
            ' plotNames, sections and heading by reference.
            Dim plotRulers As PassStructures.RulerType() = New PassStructures.RulerType(ConstantTable2.ConstantHashValue(12) - 1) {}
            ArgumentPacker.SetRulerLayoutExtended(plotRulers(ConstantTable2.ConstantHashValue(1)), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantKeyValue(11), ConstantTable2.ConstantKeyValue(50), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
            ArgumentPacker.SetRulerLayoutExtended(plotRulers(ConstantTable2.ConstantHashValue(2)), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantKeyValue(142), ConstantTable2.ConstantKeyValue(68), ConstantTable2.ConstantKeyValue(143), ConstantTable2.ConstantKeyValue(144), ConstantTable2.ConstantKeyValue(132), ConstantTable2.ConstantKeyValue(145), ConstantTable2.ConstantKeyValue(146), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
            heading.PictureSizeFlag = ConstantTable2.ConstantHashValue(25)
            heading.FirstSectionTitle = ConstantTable2.ConstantHashValue(1)
            plotNames = New String(ConstantTable2.ConstantHashValue(76) - 1) {}
            ArgumentPacker.InsertSectionPlots(design.NumPlots1, StringTable.GetString(836591), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(1358), ConstantTable2.ConstantHashValue(1), design.WmfName1, plotIndex, plotNames, plotRulers, sections, heading)
        End If
        ' Each optional section runs when its show flag differs from ConstantHashValue(0); all
        ' sections share lookIndex ConstantHashValue(0) and the running rowCounter.
        If showDetailTable <> ConstantTable2.ConstantHashValue(0) Then
            jcj(lookIndex, rowCounter, numStages, boundSign, looks, rulers, boundInfinity, formatPower, formatSampleSize, formatAlpha, formatBoundary, formatMean, formatDelta, rowData, heading)
        End If
        If showSpendingTable <> ConstantTable2.ConstantHashValue(0) Then
            jci(lookIndex, rowCounter, numStages, boundSign, looks, rulers, boundInfinity, formatPower, formatSampleSize, formatAlpha, formatBoundary, rowData, heading)
        End If
        If showSampleSizeTable <> ConstantTable2.ConstantHashValue(0) Then
            jck(lookIndex, rowCounter, numStages, looks, rulers, boundInfinity, formatPower, formatSampleSize, formatAlpha, formatBoundary, rowData, testAlpha, formatMargin, formatSigma, formatRatio, formatSpent, heading)
        End If
        If showBoundaryTable <> ConstantTable2.ConstantHashValue(0) Then
            ' Boundary reports receive testAlpha as their level and futility reports receive
            ' testBeta. Inside, both choose their section kinds from the design branch and
            ' boundSign.
            WriteEfficacyReports(lookIndex, numStages, looks, rowCounter, boundSign, testAlpha, formatMargin, formatPower, formatBoundary, formatDelta, formatNominal, rowData, rulers, heading)
        End If
        If showFutilityTable <> ConstantTable2.ConstantHashValue(0) Then
            WriteFutilityReports(lookIndex, numStages, looks, rowCounter, boundSign, testBeta, formatMargin, formatPower, formatBoundary, formatDelta, formatNominal, rowData, rulers, heading)
        End If
        ' The power summary is written first, with ConstantHashValue(1), powerTable and
        ' powerDetail1, and the alpha summary second, with ConstantHashValue(0) and alphaTable.
        ' WriteSummaryReport may change looks(0).AlternativeHypo, and the second call sees that
        ' change.
        WriteSummaryReport(ConstantTable2.ConstantHashValue(1), lookIndex, numStages, looks, rowCounter, resultUpper, resultLower, powerDetail1, powerDetail2, pointCount, runTime, runTimeFlag, panelForm, meanInfo, outputSide, boundInfinity, formatBoundary, formatAlpha, formatSampleSize, formatSigma, powerTable, rulers, heading)
        WriteSummaryReport(ConstantTable2.ConstantHashValue(0), lookIndex, numStages, looks, rowCounter, resultUpper, resultLower, alphaDetail1, alphaDetail2, pointCount, runTime, runTimeFlag, panelForm, meanInfo, outputSide, boundInfinity, formatBoundary, formatAlpha, formatSampleSize, formatSigma, alphaTable, rulers, heading)
    End Sub

    ''' <summary>
    ''' Loads one calculation point from rowValues, where the first index selects the quantity and
    ''' calcPoint selects the point. rowValues must have rows at every quantity index read here.
    ''' Both status outputs are reset to ConstantHashValue(0) before anything is read.
    ''' </summary>
    Private Sub LoadRowValues(ByRef calcStatus As Integer, ByRef searchStatus As Integer, ByRef calcPoint As Integer, ByRef resultLow As Double, ByRef resultHigh As Double, ByRef alphaValue As Double, ByRef betaValue As Double, ByRef sigma As Double, ByRef sampleSize As Double, ByRef sampleSizeCopy As Double, ByRef mean1 As Double, ByRef powerValue As Double, ByRef stageCount As Double, ByRef stageCountCopy As Double, ByRef rowValues(,) As Double, ByRef powerComplement As Double, ByRef inputs As PassStructures.EquivalenceInputSet)
        calcStatus = ConstantTable2.ConstantHashValue(0)
        searchStatus = ConstantTable2.ConstantHashValue(0)
        alphaValue = rowValues(ConstantTable2.ConstantHashValue(1), calcPoint)
        betaValue = rowValues(ConstantTable2.ConstantHashValue(2), calcPoint)
        sampleSize = rowValues(ConstantTable2.ConstantHashValue(12), calcPoint)
        sampleSizeCopy = sampleSize
        mean1 = rowValues(ConstantTable2.ConstantHashValue(7), calcPoint)
        powerValue = rowValues(ConstantTable2.ConstantHashValue(15), calcPoint)
        ' The stage count is rounded by RoundHalfAway and raised to ConstantKeyValue(0) if it
        ' comes out smaller. The copy is taken after that floor is applied.
        stageCount = NumericHelpers.RoundHalfAway(rowValues(ConstantTable2.ConstantHashValue(8), calcPoint))
        If stageCount < ConstantTable2.ConstantKeyValue(0) Then
            stageCount = ConstantTable2.ConstantKeyValue(0)
        End If
        stageCountCopy = stageCount
        ' resultLow and resultHigh start at the ConstantKeyValue(9) sentinel. ClipBoundary passes
        ' this value through unchanged, and FormatIfBeyond leaves it unformatted.
        resultLow = ConstantTable2.ConstantKeyValue(9)
        ' powerComplement is ConstantKeyValue(0) minus the row's power; it is taken from the value
        ' just read, before any later change.
        powerComplement = ConstantTable2.ConstantKeyValue(0) - powerValue
        ' Math.Abs is applied, so a stored sigma of -3 is used as 3.
        sigma = Math.Abs(rowValues(ConstantTable2.ConstantHashValue(6), calcPoint))
        resultHigh = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Copies the overall sigmas from slot ConstantHashValue(0) into every stage slot of Sig1K,
    ''' Sig2K, Sig1Stg and Sig2Stg, so all stages share one sigma per group. The four arrays must
    ''' already reach NumStages. The second loop reads only slot ConstantHashValue(0), so the order
    ''' of the two loops does not matter.
    ''' </summary>
    Private Sub FillStageSigmas(ByRef look As BoundaryCalculator.LookType)
        Dim stageCount As Integer = look.NumStages
        For stage As Integer = ConstantTable2.ConstantHashValue(1) To stageCount
            look.Sig1K(stage) = look.Sig1K(ConstantTable2.ConstantHashValue(0))
            look.Sig2K(stage) = look.Sig2K(ConstantTable2.ConstantHashValue(0))
        Next
        For stage As Integer = ConstantTable2.ConstantHashValue(1) To stageCount
            look.Sig1Stg(stage) = look.Sig1K(ConstantTable2.ConstantHashValue(0))
            look.Sig2Stg(stage) = look.Sig2K(ConstantTable2.ConstantHashValue(0))
        Next
    End Sub

    ''' <summary>
    ''' For each stage this method scales the full group sizes by the stage's information fraction
    ''' and computes the maximum information from the group-1 sigma and the full group-1 size. It
    ''' then scales that maximum by the fraction, and sets DfValues to the stage group-1 size minus
    ''' ConstantKeyValue(0). With n1 100, sigma 2 and fraction 0.5, the stage size is 50 and the
    ''' stage information is half of ComputeInformation(2, 100). Group-2 values never enter the
    ''' information. InfoPropsAct and Sig1K must be filled before this runs.
    ''' </summary>
    Private Sub ComputeStageInformation(ByRef look As BoundaryCalculator.LookType, ByRef meanType As Integer)
        ' All three arrays are created anew here, so any values from an earlier run are discarded.
        look.InfoVal = New Double(look.NumStages + ConstantTable2.ConstantHashValue(1) - 1) {}
        look.InfoMaxVal = New Double(look.NumStages + ConstantTable2.ConstantHashValue(1) - 1) {}
        look.DfValues = New Double(look.NumStages + ConstantTable2.ConstantHashValue(1) - 1) {}
        For stage As Integer = ConstantTable2.ConstantHashValue(1) To look.NumStages
            look.Sample1Size(stage) = look.Sample1Size(ConstantTable2.ConstantHashValue(0)) * look.InfoPropsAct(stage)
            look.Sample2Size(stage) = look.Sample2Size(ConstantTable2.ConstantHashValue(0)) * look.InfoPropsAct(stage)
            look.InfoMaxVal(stage) = ComputeInformation(look.Sig1K(stage), look.Sample1Size(ConstantTable2.ConstantHashValue(0)))
            look.InfoVal(stage) = look.InfoPropsAct(stage) * look.InfoMaxVal(stage)
            look.DfValues(stage) = look.Sample1Size(stage) - ConstantTable2.ConstantKeyValue(0)
        Next
        ' Slot ConstantHashValue(0) takes the final stage's maximum. After FillStageSigmas every
        ' stage has the same sigma and full size, so every stage has the same maximum as well.
        look.InfoMaxVal(ConstantTable2.ConstantHashValue(0)) = look.InfoMaxVal(look.NumStages)
    End Sub

    ''' <summary>
    ''' Clones looks from ConstantHashValue(0) through count, count included, into target, replacing
    ''' target's entries. target needs an upper bound of at least count.
    ''' </summary>
    Private Sub CopyLooks(count As Integer, divisor As Double, ByRef source() As BoundaryCalculator.LookType, ByRef target() As BoundaryCalculator.LookType)
        For index As Integer = ConstantTable2.ConstantHashValue(0) To count
            target(index) = CType(source(index).Clone(), BoundaryCalculator.LookType)
        Next
    End Sub

    ''' <summary>
    ''' Clones each look for a single efficacy run. AlternativeHypo becomes ConstantHashValue(2),
    ''' Sides becomes the value CalculateDesign gives alternatives 1 and 2, and TestAlpha is divided
    ''' by divisor, so 0.05 with divisor 2 becomes 0.025. The source looks are not changed.
    ''' </summary>
    Private Sub CopyEfficacyLooks(count As Integer, divisor As Double, ByRef source() As BoundaryCalculator.LookType, ByRef target() As BoundaryCalculator.LookType)
        For index As Integer = ConstantTable2.ConstantHashValue(0) To count
            target(index) = CType(source(index).Clone(), BoundaryCalculator.LookType)
            target(index).AlternativeHypo = ConstantTable2.ConstantHashValue(2)
            target(index).TestAlpha = target(index).TestAlpha / divisor
            target(index).Sides = ConstantTable2.ConstantKeyValue(0)
        Next
    End Sub

    ''' <summary>
    ''' Same as CopyEfficacyLooks, except that each clone's BoundaryEfficacySpending is replaced by
    ''' a clone of its BoundaryHarmSpending. CalculateDesign reads harm results back from that field
    ''' of these clones, not from BoundaryHarmSpending.
    ''' </summary>
    Private Sub CopyHarmLooks(count As Integer, divisor As Double, ByRef source() As BoundaryCalculator.LookType, ByRef target() As BoundaryCalculator.LookType)
        For index As Integer = ConstantTable2.ConstantHashValue(0) To count
            target(index) = CType(source(index).Clone(), BoundaryCalculator.LookType)
            target(index).AlternativeHypo = ConstantTable2.ConstantHashValue(2)
            target(index).TestAlpha = target(index).TestAlpha / divisor
            target(index).Sides = ConstantTable2.ConstantKeyValue(0)
            target(index).BoundaryEfficacySpending = CType(target(index).BoundaryHarmSpending.Clone(), BoundaryCalculator.SpendingFnType)
        Next
    End Sub

    ''' <summary>
    ''' The clones use TestBeta divided by divisor as TestAlpha, so a beta of 0.2 with divisor 2
    ''' becomes 0.1. They carry a clone of the futility-efficacy function in
    ''' BoundaryEfficacySpending, where CalculateDesign reads the futility spent amounts back.
    ''' </summary>
    Private Sub CopyFutilityEfficacyLooks(count As Integer, divisor As Double, ByRef source() As BoundaryCalculator.LookType, ByRef target() As BoundaryCalculator.LookType)
        For index As Integer = ConstantTable2.ConstantHashValue(0) To count
            target(index) = CType(source(index).Clone(), BoundaryCalculator.LookType)
            target(index).AlternativeHypo = ConstantTable2.ConstantHashValue(2)
            target(index).Sides = ConstantTable2.ConstantKeyValue(0)
            target(index).TestAlpha = target(index).TestBeta / divisor
            target(index).BoundaryEfficacySpending = CType(target(index).BoundaryFutilityEfficacySpending.Clone(), BoundaryCalculator.SpendingFnType)
        Next
    End Sub

    ''' <summary>
    ''' Like CopyFutilityEfficacyLooks, but the function moved into BoundaryEfficacySpending is the
    ''' futility-harm one.
    ''' </summary>
    Private Sub CopyFutilityHarmLooks(count As Integer, divisor As Double, ByRef source() As BoundaryCalculator.LookType, ByRef target() As BoundaryCalculator.LookType)
        For index As Integer = ConstantTable2.ConstantHashValue(0) To count
            target(index) = CType(source(index).Clone(), BoundaryCalculator.LookType)
            target(index).AlternativeHypo = ConstantTable2.ConstantHashValue(2)
            target(index).Sides = ConstantTable2.ConstantKeyValue(0)
            target(index).TestAlpha = target(index).TestBeta / divisor
            target(index).BoundaryEfficacySpending = CType(target(index).BoundaryFutilityHarmSpending.Clone(), BoundaryCalculator.SpendingFnType)
        Next
    End Sub

    ''' <summary>
    ''' Returns sigma squared over the sample size, so sigma 2 and size 50 give 0.08. A result above
    ''' ConstantKeyValue(5) is replaced by ConstantKeyValue(0) divided by it. A zero size does not
    ''' throw: Double division gives Infinity, or NaN when sigma is also 0, and NaN fails the
    ''' threshold test and is returned unchanged.
    ''' </summary>
    Private Function ComputeInformation(sigma As Double, sampleSize As Double) As Double
        Dim information As Double = sigma * sigma / sampleSize
        If information > ConstantTable2.ConstantKeyValue(5) Then
            information = ConstantTable2.ConstantKeyValue(0) / information
        End If
        Return information
    End Function

    ''' <summary>
    ''' The tests run in order. The ConstantKeyValue(9) sentinel and exact ±limit values pass
    ''' through unchanged, and mode ConstantHashValue(1) returns value as is. Any other mode turns
    ''' value into a probability with StandardNormalCdf and passes it, with shape, to
    ''' StudentTQuantileCappedNormalFallback. Only exact equality with ±limit is caught, so a value
    ''' beyond limit is still converted.
    ''' </summary>
    Public Function ClipBoundary(value As Double, shape As Double, limit As Double, mode As Integer) As Double
        Dim result As Double
        If value = ConstantTable2.ConstantKeyValue(9) Then
            result = ConstantTable2.ConstantKeyValue(9)
        ElseIf value = -limit Then
            result = -limit
        ElseIf value = limit Then
            result = limit
        ElseIf mode = ConstantTable2.ConstantHashValue(1) Then
            result = value
        Else
            ' The conversion goes through a probability rather than scaling value directly, so the
            ' result depends on shape as well as on value.
            Dim tail As Double = ApproximationMath.StandardNormalCdf(value)
            result = ApproximationMath.StudentTQuantileCappedNormalFallback(tail, shape)
        End If
        Return result
    End Function

    ''' <summary>
    ''' Calls jcm once per boundary section, with a reportKind code chosen by design branch.
    ''' Branches other than 2, 5 and 8 use ConstantHashValue(0). Those three use
    ''' ConstantHashValue(1), and with boundSign 0 they add ConstantHashValue(2) and
    ''' ConstantHashValue(12) in that order. level is the testAlpha that CalculateDesign passes in.
    ''' </summary>
    Private Sub WriteEfficacyReports(ByRef lookIndex As Integer, ByRef numStages As Integer, ByRef looks() As BoundaryCalculator.LookType, ByRef rowCounter As Integer, ByRef boundSign As Integer, ByRef level As Double, ByRef formatMargin As String, ByRef formatPower As String, ByRef formatBoundary As String, ByRef formatDelta As String, ByRef formatNominal As String, ByRef rowData() As Object, ByRef rulers() As PassStructures.RulerType, ByRef heading As PassStructures.HeType)
        Dim reportKind As Integer
        Select Case looks(ConstantTable2.ConstantHashValue(0)).GSDesign - ConstantTable2.ConstantHashValue(1)
            Case 0
                reportKind = ConstantTable2.ConstantHashValue(0)
                jcm(reportKind, lookIndex, numStages, looks, rowCounter, boundSign, level, formatMargin, formatPower, formatBoundary, formatDelta, formatNominal, rowData, rulers, heading)
            Case 1
                reportKind = ConstantTable2.ConstantHashValue(0)
                jcm(reportKind, lookIndex, numStages, looks, rowCounter, boundSign, level, formatMargin, formatPower, formatBoundary, formatDelta, formatNominal, rowData, rulers, heading)
            Case 2
                ' With boundSign 0 three sections are written, one after another on the same
                ' heading, so their order in the output follows these calls.
                If boundSign = 0 Then
                    reportKind = ConstantTable2.ConstantHashValue(1)
                    jcm(reportKind, lookIndex, numStages, looks, rowCounter, boundSign, level, formatMargin, formatPower, formatBoundary, formatDelta, formatNominal, rowData, rulers, heading)
                    reportKind = ConstantTable2.ConstantHashValue(2)
                    jcm(reportKind, lookIndex, numStages, looks, rowCounter, boundSign, level, formatMargin, formatPower, formatBoundary, formatDelta, formatNominal, rowData, rulers, heading)
                    reportKind = ConstantTable2.ConstantHashValue(12)
                    jcm(reportKind, lookIndex, numStages, looks, rowCounter, boundSign, level, formatMargin, formatPower, formatBoundary, formatDelta, formatNominal, rowData, rulers, heading)
                Else
                    reportKind = ConstantTable2.ConstantHashValue(1)
                    jcm(reportKind, lookIndex, numStages, looks, rowCounter, boundSign, level, formatMargin, formatPower, formatBoundary, formatDelta, formatNominal, rowData, rulers, heading)
                End If
            Case 3
                reportKind = ConstantTable2.ConstantHashValue(0)
                jcm(reportKind, lookIndex, numStages, looks, rowCounter, boundSign, level, formatMargin, formatPower, formatBoundary, formatDelta, formatNominal, rowData, rulers, heading)
            Case 4
                reportKind = ConstantTable2.ConstantHashValue(0)
                jcm(reportKind, lookIndex, numStages, looks, rowCounter, boundSign, level, formatMargin, formatPower, formatBoundary, formatDelta, formatNominal, rowData, rulers, heading)
            Case 5
                If boundSign = 0 Then
                    reportKind = ConstantTable2.ConstantHashValue(1)
                    jcm(reportKind, lookIndex, numStages, looks, rowCounter, boundSign, level, formatMargin, formatPower, formatBoundary, formatDelta, formatNominal, rowData, rulers, heading)
                    reportKind = ConstantTable2.ConstantHashValue(2)
                    jcm(reportKind, lookIndex, numStages, looks, rowCounter, boundSign, level, formatMargin, formatPower, formatBoundary, formatDelta, formatNominal, rowData, rulers, heading)
                    reportKind = ConstantTable2.ConstantHashValue(12)
                    jcm(reportKind, lookIndex, numStages, looks, rowCounter, boundSign, level, formatMargin, formatPower, formatBoundary, formatDelta, formatNominal, rowData, rulers, heading)
                Else
                    reportKind = ConstantTable2.ConstantHashValue(1)
                    jcm(reportKind, lookIndex, numStages, looks, rowCounter, boundSign, level, formatMargin, formatPower, formatBoundary, formatDelta, formatNominal, rowData, rulers, heading)
                End If
            Case 6
                reportKind = ConstantTable2.ConstantHashValue(0)
                jcm(reportKind, lookIndex, numStages, looks, rowCounter, boundSign, level, formatMargin, formatPower, formatBoundary, formatDelta, formatNominal, rowData, rulers, heading)
            Case 7
                reportKind = ConstantTable2.ConstantHashValue(0)
                jcm(reportKind, lookIndex, numStages, looks, rowCounter, boundSign, level, formatMargin, formatPower, formatBoundary, formatDelta, formatNominal, rowData, rulers, heading)
            Case 8
                If boundSign = 0 Then
                    reportKind = ConstantTable2.ConstantHashValue(1)
                    jcm(reportKind, lookIndex, numStages, looks, rowCounter, boundSign, level, formatMargin, formatPower, formatBoundary, formatDelta, formatNominal, rowData, rulers, heading)
                    reportKind = ConstantTable2.ConstantHashValue(2)
                    jcm(reportKind, lookIndex, numStages, looks, rowCounter, boundSign, level, formatMargin, formatPower, formatBoundary, formatDelta, formatNominal, rowData, rulers, heading)
                    reportKind = ConstantTable2.ConstantHashValue(12)
                    jcm(reportKind, lookIndex, numStages, looks, rowCounter, boundSign, level, formatMargin, formatPower, formatBoundary, formatDelta, formatNominal, rowData, rulers, heading)
                Else
                    reportKind = ConstantTable2.ConstantHashValue(1)
                    jcm(reportKind, lookIndex, numStages, looks, rowCounter, boundSign, level, formatMargin, formatPower, formatBoundary, formatDelta, formatNominal, rowData, rulers, heading)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Has the same shape as WriteEfficacyReports but calls jco and writes at most two sections:
    ''' ConstantHashValue(1), then ConstantHashValue(2) when boundSign is 0, in branches 2, 5 and 8,
    ''' and ConstantHashValue(0) elsewhere. level is the testBeta that CalculateDesign passes in.
    ''' </summary>
    Private Sub WriteFutilityReports(ByRef lookIndex As Integer, ByRef numStages As Integer, ByRef looks() As BoundaryCalculator.LookType, ByRef rowCounter As Integer, ByRef boundSign As Integer, ByRef level As Double, ByRef formatMargin As String, ByRef formatPower As String, ByRef formatBoundary As String, ByRef formatDelta As String, ByRef formatNominal As String, ByRef rowData() As Object, ByRef rulers() As PassStructures.RulerType, ByRef heading As PassStructures.HeType)
        Dim reportKind As Integer
        Select Case looks(ConstantTable2.ConstantHashValue(0)).GSDesign - ConstantTable2.ConstantHashValue(1)
            Case 0
                reportKind = ConstantTable2.ConstantHashValue(0)
                jco(reportKind, lookIndex, numStages, looks, rowCounter, boundSign, level, formatMargin, formatPower, formatBoundary, formatDelta, formatNominal, rowData, rulers, heading)
            Case 1
                reportKind = ConstantTable2.ConstantHashValue(0)
                jco(reportKind, lookIndex, numStages, looks, rowCounter, boundSign, level, formatMargin, formatPower, formatBoundary, formatDelta, formatNominal, rowData, rulers, heading)
            Case 2
                If boundSign = 0 Then
                    reportKind = ConstantTable2.ConstantHashValue(1)
                    jco(reportKind, lookIndex, numStages, looks, rowCounter, boundSign, level, formatMargin, formatPower, formatBoundary, formatDelta, formatNominal, rowData, rulers, heading)
                    reportKind = ConstantTable2.ConstantHashValue(2)
                    jco(reportKind, lookIndex, numStages, looks, rowCounter, boundSign, level, formatMargin, formatPower, formatBoundary, formatDelta, formatNominal, rowData, rulers, heading)
                Else
                    reportKind = ConstantTable2.ConstantHashValue(1)
                    jco(reportKind, lookIndex, numStages, looks, rowCounter, boundSign, level, formatMargin, formatPower, formatBoundary, formatDelta, formatNominal, rowData, rulers, heading)
                End If
            Case 3
                reportKind = ConstantTable2.ConstantHashValue(0)
                jco(reportKind, lookIndex, numStages, looks, rowCounter, boundSign, level, formatMargin, formatPower, formatBoundary, formatDelta, formatNominal, rowData, rulers, heading)
            Case 4
                reportKind = ConstantTable2.ConstantHashValue(0)
                jco(reportKind, lookIndex, numStages, looks, rowCounter, boundSign, level, formatMargin, formatPower, formatBoundary, formatDelta, formatNominal, rowData, rulers, heading)
            Case 5
                If boundSign = 0 Then
                    reportKind = ConstantTable2.ConstantHashValue(1)
                    jco(reportKind, lookIndex, numStages, looks, rowCounter, boundSign, level, formatMargin, formatPower, formatBoundary, formatDelta, formatNominal, rowData, rulers, heading)
                    reportKind = ConstantTable2.ConstantHashValue(2)
                    jco(reportKind, lookIndex, numStages, looks, rowCounter, boundSign, level, formatMargin, formatPower, formatBoundary, formatDelta, formatNominal, rowData, rulers, heading)
                Else
                    reportKind = ConstantTable2.ConstantHashValue(1)
                    jco(reportKind, lookIndex, numStages, looks, rowCounter, boundSign, level, formatMargin, formatPower, formatBoundary, formatDelta, formatNominal, rowData, rulers, heading)
                End If
            Case 6
                reportKind = ConstantTable2.ConstantHashValue(0)
                jco(reportKind, lookIndex, numStages, looks, rowCounter, boundSign, level, formatMargin, formatPower, formatBoundary, formatDelta, formatNominal, rowData, rulers, heading)
            Case 7
                reportKind = ConstantTable2.ConstantHashValue(0)
                jco(reportKind, lookIndex, numStages, looks, rowCounter, boundSign, level, formatMargin, formatPower, formatBoundary, formatDelta, formatNominal, rowData, rulers, heading)
            Case 8
                If boundSign = 0 Then
                    reportKind = ConstantTable2.ConstantHashValue(1)
                    jco(reportKind, lookIndex, numStages, looks, rowCounter, boundSign, level, formatMargin, formatPower, formatBoundary, formatDelta, formatNominal, rowData, rulers, heading)
                    reportKind = ConstantTable2.ConstantHashValue(2)
                    jco(reportKind, lookIndex, numStages, looks, rowCounter, boundSign, level, formatMargin, formatPower, formatBoundary, formatDelta, formatNominal, rowData, rulers, heading)
                Else
                    reportKind = ConstantTable2.ConstantHashValue(1)
                    jco(reportKind, lookIndex, numStages, looks, rowCounter, boundSign, level, formatMargin, formatPower, formatBoundary, formatDelta, formatNominal, rowData, rulers, heading)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Writes one summary table with one row per stage, taken from resultTable. hypothesisMode 0
    ''' builds a heading around SecondMoment and the margin; any other value titles the table with
    ''' the Delta of looks(lookIndex). Column layout and row packing follow the design branch, and
    ''' the footer follows outputSide. rowCount is reset at the start and returned as the number of
    ''' rows written.
    ''' </summary>
    Private Sub WriteSummaryReport(ByRef hypothesisMode As Integer, ByRef lookIndex As Integer, ByRef numStages As Integer, ByRef looks() As BoundaryCalculator.LookType, ByRef rowCount As Integer, ByRef resultUpper As Double, ByRef resultLower As Double, ByRef detailValue As Double, ByRef detailValue2 As Double, ByRef pointCount As Integer, ByRef runTime As Double, ByRef runTimeFlag As Boolean, ByRef panelForm As PASS_2025.PanelFrm, ByRef meanInfo As BoundaryCalculator.GSMeanType, ByRef outputSide As Integer, ByRef boundInfinity As Double, ByRef formatBoundary As String, ByRef formatAlpha As String, ByRef formatSampleSize As String, ByRef formatSigma As String, ByRef resultTable(,) As Object, ByRef rulers() As PassStructures.RulerType, ByRef heading As PassStructures.HeType)
        Dim altHypo As Integer
        Dim deltaIndex As Integer = ConstantTable2.ConstantHashValue(1)
        Dim headerWritten As Integer = ConstantTable2.ConstantHashValue(0)
        rowCount = ConstantTable2.ConstantHashValue(0)
        For row As Integer = ConstantTable2.ConstantHashValue(1) To numStages
            ' The heading block runs while rowCount or headerWritten still holds
            ' ConstantHashValue(0). That is the case on the first row, and both values are changed
            ' during that pass.
            If rowCount = ConstantTable2.ConstantHashValue(0) Or headerWritten = ConstantTable2.ConstantHashValue(0) Then
                headerWritten = ConstantTable2.ConstantHashValue(1)
                If hypothesisMode = 0 Then
                    If looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo = ConstantTable2.ConstantHashValue(1) Then
                        ArgumentPacker.SetReportTitle(StringTable.GetString(1013150), ConstantTable2.ConstantHashValue(0), heading)
                    Else
                        ArgumentPacker.SetReportTitle(StringTable.GetString(1013221), ConstantTable2.ConstantHashValue(0), heading)
                    End If
                Else
                    ' The Delta is appended with CStr, not through the format strings, so it
                    ' appears in full precision and in the current culture.
                    ArgumentPacker.SetReportTitle(StringTable.GetString(1000569) & CStr(looks(lookIndex).Del(deltaIndex).Delta), ConstantTable2.ConstantHashValue(0), heading)
                End If
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1006553), ConstantTable2.ConstantHashValue(0), TextFormatter.FormatValue(pointCount, ConstantTable2.ConstantHashValue(0)), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))
                ArgumentPacker.AddSubheading1Indexed(PseudoRandom.FormatValueLine(runTime, runTimeFlag, StringTable.GetString(1006528)), ConstantTable2.ConstantHashValue(2), heading, ConstantTable2.ConstantHashValue(12))
                ' The two validation calls add to heading between the run-time line and the
                ' alternative line, so moving them changes the order of the heading lines.
                BoundaryCalculator.ValidateLookupBindings(looks(ConstantTable2.ConstantHashValue(0)), heading)
                BoundaryCalculator.ValidateLookupDesign(outputSide, looks(ConstantTable2.ConstantHashValue(0)), heading)
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1004705), ConstantTable2.ConstantHashValue(0), looks(ConstantTable2.ConstantHashValue(0)).AltHypoStr, ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1026548), ConstantTable2.ConstantHashValue(0), looks(ConstantTable2.ConstantHashValue(0)).NoninferiorityMargin, ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))
                If hypothesisMode = 0 Then
                    If looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo = ConstantTable2.ConstantHashValue(1) Then
                        ' For alternative ConstantHashValue(1) the bound shown is SecondMoment
                        ' minus the margin; otherwise it is SecondMoment plus the margin.
                        ' SecondMoment 8 with margin 1.5 gives 6.5 or 9.5. All numbers pass
                        ' through CStr.
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1026900), ConstantTable2.ConstantHashValue(0), CStr(looks(ConstantTable2.ConstantHashValue(0)).Del(deltaIndex).SecondMoment) & StringTable.GetString(1026888) & CStr(looks(ConstantTable2.ConstantHashValue(0)).Del(deltaIndex).SecondMoment) & StringTable.GetString(1026973) & CStr(looks(ConstantTable2.ConstantHashValue(0)).NoninferiorityMargin) & StringTable.GetString(1026953) & CStr(looks(ConstantTable2.ConstantHashValue(0)).Del(deltaIndex).SecondMoment - looks(ConstantTable2.ConstantHashValue(0)).NoninferiorityMargin), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))
                    Else
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1026900), ConstantTable2.ConstantHashValue(0), CStr(looks(ConstantTable2.ConstantHashValue(0)).Del(deltaIndex).SecondMoment) & StringTable.GetString(1031315) & CStr(looks(ConstantTable2.ConstantHashValue(0)).Del(deltaIndex).SecondMoment) & StringTable.GetString(1031610) & CStr(looks(ConstantTable2.ConstantHashValue(0)).NoninferiorityMargin) & StringTable.GetString(1026953) & CStr(looks(ConstantTable2.ConstantHashValue(0)).Del(deltaIndex).SecondMoment + looks(ConstantTable2.ConstantHashValue(0)).NoninferiorityMargin), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))
                    End If
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1031576), ConstantTable2.ConstantHashValue(0), looks(ConstantTable2.ConstantHashValue(0)).Del(deltaIndex).SecondMoment, ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))
                    altHypo = looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo
                    ' The difference line shows the negated margin for alternative
                    ' ConstantHashValue(1), so a margin of 1.5 appears as -1.5; otherwise the
                    ' margin is shown as is.
                    If altHypo = ConstantTable2.ConstantHashValue(1) Then
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1031837), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1031813) & CStr(-looks(ConstantTable2.ConstantHashValue(0)).NoninferiorityMargin), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))
                    Else
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1031837), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1031926) & CStr(looks(ConstantTable2.ConstantHashValue(0)).NoninferiorityMargin), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))
                    End If
                Else
                    ' A non-zero hypothesisMode lists the design means and their Delta as separate
                    ' lines, without the margin arithmetic.
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1026900), ConstantTable2.ConstantHashValue(0), looks(ConstantTable2.ConstantHashValue(0)).Del(deltaIndex).FirstMoment, ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1031576), ConstantTable2.ConstantHashValue(0), looks(ConstantTable2.ConstantHashValue(0)).Del(deltaIndex).SecondMoment, ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1031837), ConstantTable2.ConstantHashValue(0), looks(ConstantTable2.ConstantHashValue(0)).Del(deltaIndex).Delta, ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))
                End If
                ' Only the group-1 sigma from meanInfo is shown, whatever the group-2 value is.
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1031897), ConstantTable2.ConstantHashValue(0), meanInfo.Sigma1(ConstantTable2.ConstantHashValue(0)), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))
                ' Column headings by design branch. The last title row in each branch has as many
                ' columns as the Pack call below uses for that branch: four for branch 0, six for
                ' branches 1 to 3 and 6, and ten for branches 4, 5, 7 and 8.
                Select Case looks(ConstantTable2.ConstantHashValue(0)).GSDesign - ConstantTable2.ConstantHashValue(1)
                    Case 0
                        ArgumentPacker.AddColumnTitlesFour("", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), StringTable.GetString(1031976), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1032088), ConstantTable2.ConstantHashValue(0), heading)
                        ArgumentPacker.AddColumnTitlesFour(StringTable.GetString(1030201), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030207), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1032088), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030163), ConstantTable2.ConstantHashValue(0), heading)
                    Case 1, 2
                        ' Only design code ConstantHashValue(2) changes looks(0).AlternativeHypo
                        ' here. The element belongs to CalculateDesign's array, so the second
                        ' summary call and any later reader of that look see ConstantHashValue(2).
                        If looks(ConstantTable2.ConstantHashValue(0)).GSDesign = ConstantTable2.ConstantHashValue(2) Then
                            looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo = ConstantTable2.ConstantHashValue(2)
                        End If
                        ArgumentPacker.AddColumnTitlesFour("", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030325), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030448), ConstantTable2.ConstantHashValue(0), heading)
                        ArgumentPacker.AddColumnTitlesSix(StringTable.GetString(1030201), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030207), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1032088), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030163), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1032088), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030163), ConstantTable2.ConstantHashValue(0), heading)
                    Case 3
                        ArgumentPacker.AddColumnTitlesFour("", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030494), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030465), ConstantTable2.ConstantHashValue(0), heading)
                        ArgumentPacker.AddColumnTitlesSix(StringTable.GetString(1030201), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030207), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1032088), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030163), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1032088), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030163), ConstantTable2.ConstantHashValue(0), heading)
                    Case 4, 5
                        ' Same in-place change to the template look as in the Case 1, 2 branch. It
                        ' persists after this call and steers the AddColumnTitlesSeven heading just below as well
                        ' as the title choice on the next call.
                        If looks(ConstantTable2.ConstantHashValue(0)).GSDesign = ConstantTable2.ConstantHashValue(15) Then
                            looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo = ConstantTable2.ConstantHashValue(2)
                        End If
                        ' The alternative, which may have just been changed above, chooses between
                        ' two pairs of group titles for the seven-column row.
                        If looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo = ConstantTable2.ConstantHashValue(2) Then
                            ArgumentPacker.AddColumnTitlesSeven("", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030530), ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030647), ConstantTable2.ConstantHashValue(0), heading)
                        Else
                            ArgumentPacker.AddColumnTitlesSeven("", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030621), ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030691), ConstantTable2.ConstantHashValue(0), heading)
                        End If
                        ArgumentPacker.AddColumnTitlesNine("", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030325), ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030665), ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030782), ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030755), ConstantTable2.ConstantHashValue(0), heading)
                        ArgumentPacker.AddColumnTitlesTen(StringTable.GetString(1030201), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030207), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030829), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030817), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030829), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030817), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030829), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030817), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030829), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030817), ConstantTable2.ConstantHashValue(0), heading)
                    Case 6
                        ArgumentPacker.AddColumnTitlesFour("", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030494), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030465), ConstantTable2.ConstantHashValue(0), heading)
                        ArgumentPacker.AddColumnTitlesSix(StringTable.GetString(1030201), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030207), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1032088), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030163), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1032088), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030163), ConstantTable2.ConstantHashValue(0), heading)
                    Case 7, 8
                        If looks(ConstantTable2.ConstantHashValue(0)).GSDesign = ConstantTable2.ConstantHashValue(24) Then
                            looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo = ConstantTable2.ConstantHashValue(2)
                        End If
                        If looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo = ConstantTable2.ConstantHashValue(2) Then
                            ArgumentPacker.AddColumnTitlesSeven("", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030530), ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030647), ConstantTable2.ConstantHashValue(0), heading)
                        Else
                            ArgumentPacker.AddColumnTitlesSeven("", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030621), ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030691), ConstantTable2.ConstantHashValue(0), heading)
                        End If
                        ArgumentPacker.AddColumnTitlesNine("", ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030325), ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030665), ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030782), ConstantTable2.ConstantHashValue(0), "", ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030755), ConstantTable2.ConstantHashValue(0), heading)
                        ArgumentPacker.AddColumnTitlesTen(StringTable.GetString(1030201), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030207), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030829), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030817), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030829), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030817), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030829), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030817), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030829), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1030817), ConstantTable2.ConstantHashValue(0), heading)
                End Select
            End If
            ' rowCount advances by ConstantHashValue(1) per row. Because it is ByRef,
            ' CalculateDesign's rowCounter holds the final count after the report.
            rowCount += ConstantTable2.ConstantHashValue(1)
            ' Each row reads stage row of resultTable at fixed column indices. The six-column
            ' branches add two columns to the four-column set, and the ten-column branches add
            ' four more.
            Select Case looks(ConstantTable2.ConstantHashValue(0)).GSDesign - ConstantTable2.ConstantHashValue(1)
                Case 0
                    ArgumentPacker.PackConvertedFour(resultTable(row, ConstantTable2.ConstantHashValue(0)), ConstantTable2.ConstantHashValue(0), resultTable(row, ConstantTable2.ConstantHashValue(1)), ConstantTable2.ConstantHashValue(0), resultTable(row, ConstantTable2.ConstantHashValue(7)), ConstantTable2.ConstantHashValue(0), resultTable(row, ConstantTable2.ConstantHashValue(15)), ConstantTable2.ConstantHashValue(0), heading, "", ConstantTable2.ConstantHashValue(0))
                Case 1, 2
                    ArgumentPacker.PackConvertedSix(resultTable(row, ConstantTable2.ConstantHashValue(0)), ConstantTable2.ConstantHashValue(0), resultTable(row, ConstantTable2.ConstantHashValue(1)), ConstantTable2.ConstantHashValue(0), resultTable(row, ConstantTable2.ConstantHashValue(7)), ConstantTable2.ConstantHashValue(0), resultTable(row, ConstantTable2.ConstantHashValue(15)), ConstantTable2.ConstantHashValue(0), resultTable(row, ConstantTable2.ConstantHashValue(8)), ConstantTable2.ConstantHashValue(0), resultTable(row, ConstantTable2.ConstantHashValue(6)), ConstantTable2.ConstantHashValue(0), heading, "", ConstantTable2.ConstantHashValue(0))
                Case 3
                    ArgumentPacker.PackConvertedSix(resultTable(row, ConstantTable2.ConstantHashValue(0)), ConstantTable2.ConstantHashValue(0), resultTable(row, ConstantTable2.ConstantHashValue(1)), ConstantTable2.ConstantHashValue(0), resultTable(row, ConstantTable2.ConstantHashValue(7)), ConstantTable2.ConstantHashValue(0), resultTable(row, ConstantTable2.ConstantHashValue(15)), ConstantTable2.ConstantHashValue(0), resultTable(row, ConstantTable2.ConstantHashValue(8)), ConstantTable2.ConstantHashValue(0), resultTable(row, ConstantTable2.ConstantHashValue(6)), ConstantTable2.ConstantHashValue(0), heading, "", ConstantTable2.ConstantHashValue(0))
                Case 4, 5
                    ArgumentPacker.PackConvertedTen(resultTable(row, ConstantTable2.ConstantHashValue(0)), ConstantTable2.ConstantHashValue(0), resultTable(row, ConstantTable2.ConstantHashValue(1)), ConstantTable2.ConstantHashValue(0), resultTable(row, ConstantTable2.ConstantHashValue(7)), ConstantTable2.ConstantHashValue(0), resultTable(row, ConstantTable2.ConstantHashValue(15)), ConstantTable2.ConstantHashValue(0), resultTable(row, ConstantTable2.ConstantHashValue(8)), ConstantTable2.ConstantHashValue(0), resultTable(row, ConstantTable2.ConstantHashValue(6)), ConstantTable2.ConstantHashValue(0), resultTable(row, ConstantTable2.ConstantHashValue(24)), ConstantTable2.ConstantHashValue(0), resultTable(row, ConstantTable2.ConstantHashValue(25)), ConstantTable2.ConstantHashValue(0), resultTable(row, ConstantTable2.ConstantHashValue(4)), ConstantTable2.ConstantHashValue(0), resultTable(row, ConstantTable2.ConstantHashValue(3)), ConstantTable2.ConstantHashValue(0), heading, "", ConstantTable2.ConstantHashValue(0))
                Case 6
                    ArgumentPacker.PackConvertedSix(resultTable(row, ConstantTable2.ConstantHashValue(0)), ConstantTable2.ConstantHashValue(0), resultTable(row, ConstantTable2.ConstantHashValue(1)), ConstantTable2.ConstantHashValue(0), resultTable(row, ConstantTable2.ConstantHashValue(7)), ConstantTable2.ConstantHashValue(0), resultTable(row, ConstantTable2.ConstantHashValue(15)), ConstantTable2.ConstantHashValue(0), resultTable(row, ConstantTable2.ConstantHashValue(8)), ConstantTable2.ConstantHashValue(0), resultTable(row, ConstantTable2.ConstantHashValue(6)), ConstantTable2.ConstantHashValue(0), heading, "", ConstantTable2.ConstantHashValue(0))
                Case 7, 8
                    ArgumentPacker.PackConvertedTen(resultTable(row, ConstantTable2.ConstantHashValue(0)), ConstantTable2.ConstantHashValue(0), resultTable(row, ConstantTable2.ConstantHashValue(1)), ConstantTable2.ConstantHashValue(0), resultTable(row, ConstantTable2.ConstantHashValue(7)), ConstantTable2.ConstantHashValue(0), resultTable(row, ConstantTable2.ConstantHashValue(15)), ConstantTable2.ConstantHashValue(0), resultTable(row, ConstantTable2.ConstantHashValue(8)), ConstantTable2.ConstantHashValue(0), resultTable(row, ConstantTable2.ConstantHashValue(6)), ConstantTable2.ConstantHashValue(0), resultTable(row, ConstantTable2.ConstantHashValue(24)), ConstantTable2.ConstantHashValue(0), resultTable(row, ConstantTable2.ConstantHashValue(25)), ConstantTable2.ConstantHashValue(0), resultTable(row, ConstantTable2.ConstantHashValue(4)), ConstantTable2.ConstantHashValue(0), resultTable(row, ConstantTable2.ConstantHashValue(3)), ConstantTable2.ConstantHashValue(0), heading, "", ConstantTable2.ConstantHashValue(0))
            End Select
        Next
        ' The footer opens with a fixed line. outputSide ConstantHashValue(1) then adds a fixed
        ' note; any other value prints detailValue through CStr, which holds powerDetail1 or
        ' alphaDetail1 depending on the call.
        ArgumentPacker.AddFooter1Indexed(StringTable.GetString(1029666), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(0))
        If outputSide = ConstantTable2.ConstantHashValue(1) Then
            ArgumentPacker.AddFooter1Indexed("", ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(0))
            ArgumentPacker.AddFooter1Indexed(StringTable.GetString(1029770), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(0))
        Else
            ArgumentPacker.AddFooter1Indexed("", ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(0))
            ArgumentPacker.AddFooter1Indexed(StringTable.GetString(1028317) & CStr(detailValue), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(0))
        End If
        ' Closes the table with a precision enum cast from ConstantHashValue(0) and fixed layout
        ' values taken from ConstantSingleValue.
        ArgumentPacker.FinishReportTable(heading, ConstantTable2.ConstantHashValue(1), -1, "", "", ConstantTable2.ConstantHashValue(0), CType(ConstantTable2.ConstantHashValue(0), PASS_2025.Enums._Precision), ConstantTable2.ConstantSingleValue(0), ConstantTable2.ConstantSingleValue(1), ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(1), ConstantTable2.ConstantSingleValue(1), ConstantTable2.ConstantSingleValue(1), ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(2))
    End Sub

    ''' <summary>
    ''' Returns "" for any stage up to lastStage. For later stages it formats value with the
    ''' pattern, unless value is the ConstantKeyValue(9) sentinel; then it returns Nothing, which
    ''' Visual Basic string operations treat like "". Stage 3 with lastStage 2 formats the value,
    ''' while stage 2 gives "".
    ''' </summary>
    Private Function FormatIfBeyond(ByRef stage As Integer, ByRef lastStage As Integer, ByRef value As Double, ByRef numberFormat As String) As String
        Dim text As String = Nothing
        If stage <= lastStage Then
            text = ""
        ElseIf value <> ConstantTable2.ConstantKeyValue(9) Then
            text = TextFormatter.FormatWithPattern(value, numberFormat)
        End If
        Return text
    End Function

    ''' <summary>
    ''' Sets LineUpDown entries in parms.GSParms from looks(0).AlternativeHypo and the design
    ''' branch. Entries a branch does not name keep their previous values. Branches 1, 4 and 7,
    ''' whose alternative CalculateDesign fixes at ConstantHashValue(0), use fixed settings. The
    ''' other branches set nothing when the alternative is neither ConstantHashValue(1) nor
    ''' ConstantHashValue(2).
    ''' </summary>
    Private Sub SetLineDirections(ByRef parms As ChartModel.SpInParmsType, ByRef looks() As BoundaryCalculator.LookType)
        With parms.GSParms
            Dim altHypo As Integer = looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo
            ' Each branch sets one slot per boundary it has. Branch 0 uses slot
            ' ConstantHashValue(2); branches 1 and 2 add ConstantHashValue(12); branch 3 uses
            ' ConstantHashValue(2) and ConstantHashValue(7); branches 4 and 5 use all four slots;
            ' branch 6 uses ConstantHashValue(7); branches 7 and 8 use ConstantHashValue(7) and
            ' ConstantHashValue(15).
            Select Case looks(ConstantTable2.ConstantHashValue(0)).GSDesign - ConstantTable2.ConstantHashValue(1)
                Case 0
                    If altHypo = ConstantTable2.ConstantHashValue(1) Then
                        .LineUpDown(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantHashValue(0)
                    ElseIf altHypo = ConstantTable2.ConstantHashValue(2) Then
                        .LineUpDown(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantHashValue(1)
                    End If
                Case 1
                    .LineUpDown(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantHashValue(1)
                    .LineUpDown(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantHashValue(0)
                Case 2
                    ' The two alternatives give opposite settings for the same pair of slots. A
                    ' change to one case therefore usually needs the mirrored change in the other.
                    If altHypo = ConstantTable2.ConstantHashValue(1) Then
                        .LineUpDown(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantHashValue(0)
                        .LineUpDown(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantHashValue(1)
                    ElseIf altHypo = ConstantTable2.ConstantHashValue(2) Then
                        .LineUpDown(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantHashValue(1)
                        .LineUpDown(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantHashValue(0)
                    End If
                Case 3
                    If altHypo = ConstantTable2.ConstantHashValue(1) Then
                        .LineUpDown(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantHashValue(0)
                        .LineUpDown(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantHashValue(1)
                    ElseIf altHypo = ConstantTable2.ConstantHashValue(2) Then
                        .LineUpDown(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantHashValue(1)
                        .LineUpDown(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantHashValue(0)
                    End If
                Case 4
                    .LineUpDown(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantHashValue(1)
                    .LineUpDown(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantHashValue(0)
                    .LineUpDown(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantHashValue(0)
                    .LineUpDown(ConstantTable2.ConstantHashValue(15)) = ConstantTable2.ConstantHashValue(1)
                Case 5
                    ' In the four-slot branch the alternative flips all four flags together, and
                    ' each slot keeps the opposite setting of its partner.
                    If altHypo = ConstantTable2.ConstantHashValue(1) Then
                        .LineUpDown(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantHashValue(0)
                        .LineUpDown(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantHashValue(1)
                        .LineUpDown(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantHashValue(1)
                        .LineUpDown(ConstantTable2.ConstantHashValue(15)) = ConstantTable2.ConstantHashValue(0)
                    ElseIf altHypo = ConstantTable2.ConstantHashValue(2) Then
                        .LineUpDown(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantHashValue(1)
                        .LineUpDown(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantHashValue(0)
                        .LineUpDown(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantHashValue(0)
                        .LineUpDown(ConstantTable2.ConstantHashValue(15)) = ConstantTable2.ConstantHashValue(1)
                    End If
                Case 6
                    If altHypo = ConstantTable2.ConstantHashValue(1) Then
                        .LineUpDown(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantHashValue(1)
                    ElseIf altHypo = ConstantTable2.ConstantHashValue(2) Then
                        .LineUpDown(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantHashValue(0)
                    End If
                Case 7
                    .LineUpDown(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantHashValue(0)
                    .LineUpDown(ConstantTable2.ConstantHashValue(15)) = ConstantTable2.ConstantHashValue(1)
                Case 8
                    If altHypo = ConstantTable2.ConstantHashValue(1) Then
                        .LineUpDown(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantHashValue(1)
                        .LineUpDown(ConstantTable2.ConstantHashValue(15)) = ConstantTable2.ConstantHashValue(0)
                    ElseIf altHypo = ConstantTable2.ConstantHashValue(2) Then
                        .LineUpDown(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantHashValue(0)
                        .LineUpDown(ConstantTable2.ConstantHashValue(15)) = ConstantTable2.ConstantHashValue(1)
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Copies design, stage counts, hypothesis, sides, levels and the four spending functions from
    ''' source to target. It then calls AllocateSpendingArrays on every spending function of both
    ''' looks, each sized by that look's NumStages, which are equal after the copy. CalculateDesign
    ''' calls this once per stage with the template as source, so the template's functions are
    ''' passed to AllocateSpendingArrays on every call.
    ''' </summary>
    Private Sub CopyLookSettings(ByRef source As BoundaryCalculator.LookType, ByRef target As BoundaryCalculator.LookType)
        target.GSDesign = source.GSDesign
        target.NumStages = source.NumStages
        target.NumStagesData = source.NumStagesData
        target.AlternativeHypo = source.AlternativeHypo
        target.Sides = source.Sides
        target.TestAlpha = source.TestAlpha
        target.TestBeta = source.TestBeta
        ' The spending functions are copied before the allocation calls, so the target's arrays
        ' are allocated for the stage count just copied.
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
